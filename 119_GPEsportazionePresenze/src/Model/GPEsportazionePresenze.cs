/*
 * Holds the settings for one export run. The view model creates it, lets the provider fill it, and
 * copies company, year and month into it at export time. The provider query and the file writer
 * both read from it.
 */
using Libreria;

namespace GPEsportazionePresenze.Model
{
    public class GPEsportazionePresenze : ZENRELORModel
    {
        public GPEsportazionePresenze()
        {}

        private Aziende azienda;
        public Aziende Azienda
        {
            get
            {
                return azienda;
            }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }
        private int annocorrente;
        public int AnnoCorrente
        {
            get
            {
                return annocorrente;
            }
            set
            {
                annocorrente = value;
                OnPropertyChanged("AnnoCorrente");
            }
        }
        private int mesecorrente;
        public int MeseCorrente
        {
            get { return mesecorrente; }
            set
            {
                mesecorrente = value;
                OnPropertyChanged("MeseCorrente");
            }
        }
        private string pathesportazione;
        public string PathEsportazione
        {
            get { return pathesportazione; }
            set
            {
                pathesportazione = value;
                OnPropertyChanged("PathEsportazione");
            }
        }
        /// <summary>
        /// Chooses the output. ZUCCTRRIPW writes XML, and DNRBADGE widens the attendance id to ten
        /// digits. Any value without its own case in the switch writes the fixed-width text format.
        /// </summary>
        private string tipoesportazione;
        public string TipoEsportazione
        {
            get { return tipoesportazione; }
            set
            {
                tipoesportazione = value;
                OnPropertyChanged("TipoEsportazione");
            }
        }
        /// <summary>
        /// When true, Esporta refuses to run while any loaded row has swAnomalia set; the view
        /// model turns it on at creation.
        /// </summary>
        private bool swgiornateaperte;
        public bool swGiornateAperte
        {
            get { return swgiornateaperte; }
            set
            {
                swgiornateaperte = value;
                OnPropertyChanged("swGiornateAperte");
            }
        }
    }
}
