/*
 * Holds one record of an integer id and a description; each setter calls OnPropertyChanged with
 * the property's name on every assignment, even when the value is unchanged.
 */
using Libreria;

namespace Risorse.Model
{
    public class Caratteristicherisorse : ZENRELORModel
    {
        private int id;
        private string descrizione;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
    }
}
