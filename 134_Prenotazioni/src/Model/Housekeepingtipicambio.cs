/*
 * Holds a housekeeping change type as a bindable record: a code, a description, two nullable
 * durations, a bidet-exclusion flag and a courtesy line. Each setter stores its value and passes
 * the property name as a literal string to OnPropertyChanged. The class does not implement
 * IDataErrorInfo, so no field is required here.
 */
using Libreria;

namespace Prenotazioni.Model
{
    public class Housekeepingtipicambio : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get
            {
                return id;
            }

            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        private string codice;
        public string Codice
        {
            get
            {
                return codice;
            }

            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;
        public string Descrizione
        {
            get
            {
                return descrizione;
            }

            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        /// <summary>
        /// The two durations are independent nullable ints; no ordering between
        /// DurataCambioLenzuola and DurataMinimaCambioLenzuola is checked here.
        /// </summary>
        private int? duratacambiolenzuola;
        public int? DurataCambioLenzuola
        {
            get
            {
                return duratacambiolenzuola;
            }

            set
            {
                duratacambiolenzuola = value;
                OnPropertyChanged("DurataCambioLenzuola");
            }
        }
        private int? durataminimacambiolenzuola;
        public int? DurataMinimaCambioLenzuola
        {
            get
            {
                return durataminimacambiolenzuola;
            }

            set
            {
                durataminimacambiolenzuola = value;
                OnPropertyChanged("DurataMinimaCambioLenzuola");
            }
        }
        /// <summary>
        /// Nullable, so null, false and true are three separate states for callers to handle.
        /// </summary>
        private bool? swescludibidet;
        public bool? swEscludiBidet
        {
            get
            {
                return swescludibidet;
            }

            set
            {
                swescludibidet = value;
                OnPropertyChanged("swEscludiBidet");
            }
        }
        private string lineacortesia;
        public string LineaCortesia
        {
            get
            {
                return lineacortesia;
            }

            set
            {
                lineacortesia = value;
                OnPropertyChanged("LineaCortesia");
            }
        }

    }
}
