/*
 * Selectable row holding a user id, a name and a company id, with both ids kept as strings. The
 * setters notify through OnPropertyChanged.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class DipendentiInvioDocumenti : ZENRELORModel
    {
        private bool selezionato;

        private string idutente;

        private string ragionprinevanedipendente;

        private string idazienda;

        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }

        /// <summary>
        /// Unlike the other properties, the IdUtente setter raises no change notification. A bound
        /// view therefore keeps its old value until it reads the property again.
        /// </summary>
        public string IdUtente
        {
            get { return idutente; }
            set { idutente = value; }
        }

        public string RagionprineVaneDipendente
        {
            get { return ragionprinevanedipendente; }
            set { ragionprinevanedipendente = value; OnPropertyChanged("RagionprineVaneDipendente"); }
        }

        public string IdAzienda
        {
            get { return idazienda; }
            set { idazienda = value; OnPropertyChanged("IdAzienda"); }
        }
    }
}
