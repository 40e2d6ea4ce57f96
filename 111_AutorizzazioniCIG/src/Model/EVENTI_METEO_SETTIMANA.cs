/*
 * Groups weather-event detail rows under a week number, SETTIMANA. The constructor creates an
 * empty detail collection so rows can be added at once, though the setter can still replace it,
 * including with null.
 */
using System;
using System.Collections.ObjectModel;

namespace AutorizzazioniCIG.Model
{
    public class EVENTI_METEO_SETTIMANA
    {
        private int sETTIMANAField;

        private ObservableCollection<EVENTI_METEO_SETTIMANALI_DETTAGLIO> eVENTI_METEO_SETTIMANALI_DETTAGLIOField;
        public EVENTI_METEO_SETTIMANA()
        {
            eVENTI_METEO_SETTIMANALI_DETTAGLIOField = new ObservableCollection<EVENTI_METEO_SETTIMANALI_DETTAGLIO>();
        }

        /// <summary>
        /// SETTIMANA has no Specified flag and is always exported, as 0 if unset.
        /// </summary>
        public System.Int32 SETTIMANA
        {
            get
            {
                return this.sETTIMANAField;
            }
            set
            {
                this.sETTIMANAField = value;

            }
        }

        public ObservableCollection<EVENTI_METEO_SETTIMANALI_DETTAGLIO> EVENTI_METEO_SETTIMANALI_DETTAGLIO
        {
            get
            {
                return this.eVENTI_METEO_SETTIMANALI_DETTAGLIOField;
            }
            set
            {
                this.eVENTI_METEO_SETTIMANALI_DETTAGLIOField = value;

            }
        }
    }

}
