/*
 * Holds one row tying a header and a detail line to a recipient's tax code and name, with
 * numbering data, a row count and a nullable selection flag. Setters store the value and raise
 * OnPropertyChanged, with no check for an unchanged value and no validation.
 */
namespace DichiarazioniAnnuali.Model
{
    public class InfoCud : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Non-nullable, so an unset header id or detail id reads as 0 rather than null.
        /// </summary>
        private int idtestata;
        public int IdTestata
        {
            get { return idtestata; }
            set
            {
                idtestata = value;
                OnPropertyChanged("IdTestata");
            }
        }

        private int iddettaglio;
        public int IdDettaglio
        {
            get { return iddettaglio; }
            set
            {
                iddettaglio = value;
                OnPropertyChanged("IdDettaglio");
            }
        }

        private string codicefiscale;
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

        /// <summary>
        /// Numeric counterpart of ProgressivoEntratel. The two are separate fields, and neither is
        /// derived from the other.
        /// </summary>
        private int progressivo;
        public int Progressivo
        {
            get { return progressivo; }
            set
            {
                progressivo = value;
                OnPropertyChanged("Progressivo");
            }
        }

        private int righi;
        public int Righi
        {
            get { return righi; }
            set
            {
                righi = value;
                OnPropertyChanged("Rigo");
            }
        }

        /// <summary>
        /// Plain text, not validated.
        /// </summary>
        private string pf;
        public string PF
        {
            get { return pf; }
            set
            {
                pf = value;
                OnPropertyChanged("PF");
            }
        }

        /// <summary>
        /// Null, true and false are distinct, so code testing this must handle null. Selezionato ==
        /// true is false for null, and Selezionato.Value throws InvalidOperationException when the
        /// value is null.
        /// </summary>
        private bool? selezionato;
        public bool? Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        private string progressivoentratel;
        /// <summary>
        /// Held as a string, so bridator text is kept exactly as assigned with no numeric conversion.
        /// </summary>
        public string ProgressivoEntratel
        {
            get { return progressivoentratel; }
            set
            {
                progressivoentratel = value;
                OnPropertyChanged("ProgressivoEntratel");
            }
        }
    }
}
