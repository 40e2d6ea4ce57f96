/*
 * Pairs a TIPO_ORARIO value with two lists, LAVORATORI_SOSPESI rows and ORE_LAVORATE_RIDOTTI rows,
 * both created empty by the constructor. The lists are independent: nothing checks that their week
 * numbers or qualifications match, or that workers counted in one list are not also counted in the
 * other.
 */
using System.Collections.ObjectModel;

namespace AutorizzazioniCIG.Model
{
    public class ORARIO_SETTIMANALE_EFFETTUATO
    {
        /// <summary>
        /// ORARIO has no Specified flag and is always written.
        /// </summary>
        private TIPO_ORARIO oRARIOField;

        private ObservableCollection<LAVORATORI_SOSPESI> lAVORATORI_SOSPESIField;

        private ObservableCollection<ORE_LAVORATE_RIDOTTI> oRE_LAVORATE_RIDOTTIField;
        public ORARIO_SETTIMANALE_EFFETTUATO()
        {
            oRE_LAVORATE_RIDOTTIField = new ObservableCollection<ORE_LAVORATE_RIDOTTI>();
            lAVORATORI_SOSPESIField = new ObservableCollection<LAVORATORI_SOSPESI>();
        }

        public TIPO_ORARIO ORARIO
        {
            get
            {
                return this.oRARIOField;
            }
            set
            {
                this.oRARIOField = value;

            }
        }

        public ObservableCollection<LAVORATORI_SOSPESI> LAVORATORI_SOSPESI
        {
            get
            {
                return this.lAVORATORI_SOSPESIField;
            }
            set
            {
                this.lAVORATORI_SOSPESIField = value;

            }
        }

        public ObservableCollection<ORE_LAVORATE_RIDOTTI> ORE_LAVORATE_RIDOTTI
        {
            get
            {
                return this.oRE_LAVORATE_RIDOTTIField;
            }
            set
            {
                this.oRE_LAVORATE_RIDOTTIField = value;

            }
        }
    }

}
