/*
 * Plain product record holding only an id and a description.
 */
using Libreria;
using System.Windows;

namespace Agenda.Model
{
    public class Prodotti
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }
}
