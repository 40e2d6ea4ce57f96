/*
 * Bindable row carrying IdRapportoLavoro, RagionprineVane, DataNascita and ImportoExtra, with each
 * setter raising OnPropertyChanged after storing the value.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    public class DatiPerImporti : ZENRELORModel
    {
        private int idrapportolavoro;

        public int IdRapportoLavoro
        {
            get { return idrapportolavoro; }
            set
            {
                idrapportolavoro = value;
                OnPropertyChanged("IdRapportoLavoro");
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

        private DateTime? datanascita;

        public DateTime? DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

        private Decimal? importoExtra;
        public Decimal? ImportoExtra
        {
            get { return importoExtra; }
            set
            {
                importoExtra = value;
                // Zero is turned into null before the notification, so assigning 0 or 0.00 makes
                // the getter return null. Any non-zero value, negatives included, is kept as
                // given.
                if (importoExtra==0) importoExtra = null;
                OnPropertyChanged("ImportoExtra");
            }
        }
    }
}
