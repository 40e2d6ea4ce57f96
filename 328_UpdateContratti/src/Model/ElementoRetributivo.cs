/*
 * A local pay element with change-notifying id, code, payroll code and description, raised through
 * the ZENRELORModel base. IdZENRELOR links the record to the web service element with the same Id.
 * The update logic in UpdateContrattiVVM matches service elements to local ones through this link.
 */
using Libreria;

namespace UpdateContratti.Model
{
    public class ElementoRetributivo : ZENRELORModel
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        private string codice;

        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }

        private string codicepaghe;

        public string CodicePaghe
        {
            get { return codicepaghe; }
            set { codicepaghe = value; OnPropertyChanged("CodicePaghe"); }
        }

        private string descrizione;

        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        public int? IdZENRELOR { get; set; }
    }
}
