/*
 * Links a document string to a record through IdPrenotazioniComponenti and gives it its own Id.
 * Each setter stores the value and then calls OnPropertyChanged with the property's name, so bound
 * views see every change.
 */
using Libreria;

namespace Prenotazioni.Model
{
    public class PrenotazioniDocumenti : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private int idprenotazionicomponenti;
        public int IdPrenotazioniComponenti
        {
            get { return idprenotazionicomponenti; }
            set { idprenotazionicomponenti = value; OnPropertyChanged("IdPrenotazioniComponenti"); }
        }

        private string? documento;
        public string? Documento
        {
            get { return documento; }
            set { documento = value; OnPropertyChanged("Documento"); }
        }



        public PrenotazioniDocumenti() : base()
        {
        }
    }
}
