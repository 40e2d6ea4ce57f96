/*
 * Holds an integer Id and a Descrizione string as a bindable record, raising OnPropertyChanged
 * from ZENRELORModel on each assignment.
 */
using Libreria;

namespace Contratti.Model
{
    public class Bancaore : Libreria.ZENRELORModel
    {
        private int id;
        private string descrizione;

        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        [LunghezzaMax(40)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }

    }
}
