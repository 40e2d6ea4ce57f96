/*
 * Bindable set of period parameters: Dal and Al integers, DataInizio and DataFine dates, an
 * optional Valore, a selected Presenzecodici with a Presenzecodici collection, and four boolean
 * switches. Each setter stores the value, then calls the inherited OnPropertyChanged. No property
 * validates or adjusts another.
 */
using Libreria;
using System.Collections.ObjectModel;

namespace Presenze.Model
{
    public class PresenzeDatiPeriodo : ZENRELORModel
    {
        /// <summary>
        /// Dal and Al are plain ints with no ordering check, so Dal 20 with Al 5 is stored
        /// unchanged.
        /// </summary>
        private int dal;

        public int Dal
        {
            get { return dal; }
            set { dal = value; OnPropertyChanged(nameof(Dal)); }
        }

        private int al;

        public int Al
        {
            get { return al; }
            set { al = value; OnPropertyChanged(nameof(Al)); }
        }

        private decimal? valore;
        public decimal? Valore
        {
            get { return valore; }
            set { valore = value; OnPropertyChanged(nameof(Valore)); }
        }

        /// <summary>
        /// CodicePresenza and CodiciPresenze are set independently. Nothing requires the selected
        /// code to be an item of the collection.
        /// </summary>
        private Presenzecodici codicepresenza;

        public Presenzecodici CodicePresenza
        {
            get { return codicepresenza; }
            set { codicepresenza = value; OnPropertyChanged(nameof(CodicePresenza)); }
        }

        private ObservableCollection<Presenzecodici> codicipresenze;

        public ObservableCollection<Presenzecodici> CodiciPresenze
        {
            get { return codicipresenze; }
            set { codicipresenze = value; OnPropertyChanged(nameof(CodiciPresenze)); }
        }

        /// <summary>
        /// The four switches swDomenica, swSabato, swNonLavorativi and swScalaOrdinarie are all
        /// false on a new instance.
        /// </summary>
        private bool swdomenica;

        public bool swDomenica
        {
            get { return swdomenica; }
            set { swdomenica = value; OnPropertyChanged(nameof(swDomenica)); }
        }

        private bool swsabato;

        public bool swSabato
        {
            get { return swsabato; }
            set { swsabato = value; OnPropertyChanged(nameof(swSabato)); }
        }

        private bool swnonlavorativi;

        public bool swNonLavorativi
        {
            get { return swnonlavorativi; }
            set { swnonlavorativi = value; OnPropertyChanged(nameof(swNonLavorativi)); }
        }

        private bool swscalaordinarie;

        public bool swScalaOrdinarie
        {
            get { return swscalaordinarie; }
            set { swscalaordinarie = value; OnPropertyChanged(nameof(swScalaOrdinarie)); }
        }

        /// <summary>
        /// DataInizio and DataFine are non-nullable, so when unset they read DateTime.MinValue.
        /// Nothing checks their order or their relation to Dal and Al.
        /// </summary>
        private DateTime datainizio;

        public DateTime DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged(nameof(DataInizio)); }
        }

        private DateTime datafine;

        public DateTime DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged(nameof(DataFine)); }
        }
    }
}
