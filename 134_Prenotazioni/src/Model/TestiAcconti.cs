/*
 * Holds a text entry with an id, a code, a description and the text itself. Every setter raises
 * OnPropertyChanged with the matching property name.
 */
using Libreria;

namespace Prenotazioni.Model 
{
    public class TestiAcconti : ZENRELORModel
    {
        private int id;
        private string codice;
        private string descrizione;
        private string testo;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// Testo is the only property here that carries OrdineClasse, with Valore set to 0.
        /// </summary>
        [OrdineClasse(Valore = 0)]
        public string Testo
        {
            get { return testo; }
            set { testo = value; OnPropertyChanged("Testo"); }
        }
    }
}
