/*
 * Holds a person record with its employment relationships; ListaRapportiLavoro has no initializer,
 * so it stays null until assigned.
 */
using System.Collections.ObjectModel;
using Libreria;

namespace Irap.Model
{
    public class Anagrafiche : ZENRELORModel
    {
        public int Id { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceFiscale { get; set; }
        public ObservableCollection<Rapporti> ListaRapportiLavoro { get; set; }
    }
}
