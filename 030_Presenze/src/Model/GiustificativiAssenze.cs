/*
 * Holds one entry that pairs a date and a decimal Valore with a Presenzecodici object and a
 * swIncludiFestivitaCIG flag. Each setter stores the value, then calls the inherited
 * OnPropertyChanged with its nameof name.
 */
using Libreria;

namespace Presenze.Model
{
    public class GiustificativiAssenze : ZENRELORModel
    {
        private DateTime data;
        public DateTime Data
        {
            get { return data; }
            set { data = value; OnPropertyChanged(nameof(Data)); }
        }

        private decimal valore;
        public decimal Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged(nameof(Valore)); }
        }

        /// <summary>
        /// The code is held as a whole Presenzecodici reference, not by Id, and it is null until
        /// set.
        /// </summary>
        private Presenzecodici codicepresenza;
        public Presenzecodici CodicePresenza
        {
            get { return codicepresenza; }
            set { codicepresenza = value; OnPropertyChanged(nameof(CodicePresenza)); }
        }

        private bool swIncludifestivitacig;
        public bool swIncludiFestivitaCIG
        {
            get { return swIncludifestivitacig; }
            set { swIncludifestivitacig = value; OnPropertyChanged(nameof(swIncludiFestivitaCIG)); }
        }
    }
}
