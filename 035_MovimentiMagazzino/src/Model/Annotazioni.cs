/*
 * Bindable record for an annotation. Each setter stores the new value and then raises
 * OnPropertyChanged with the property's own name, a method inherited from ZENRELORModel.
 */
using Libreria;
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace MovimentiMagazzino.Model
{
    public class Annotazioni : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }
        private string note;

        /// <summary>
        /// Note is declared nullable while its backing field is not, so a null value is stored and
        /// returned as given.
        /// </summary>
        public string? Note
        {
            get { return note; }
            set { note = value; OnPropertyChanged("Note"); }
        }
    }
}
