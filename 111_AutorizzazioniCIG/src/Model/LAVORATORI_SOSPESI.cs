/*
 * Counts NUMERO_LAVORATORI for one QUALIFICA in week NUMERO_SETTIMANA. None of the three members
 * has a Specified flag, so all of them are always exported, with unset values as 0 or the enum's
 * default. No range check is made on the week or the count.
 */
using System;

namespace AutorizzazioniCIG.Model
{
    public class LAVORATORI_SOSPESI
    {
        private TIPO_QUALIFICA qUALIFICAField;

        private System.Int32 nUMERO_SETTIMANAField;

        private System.Int32 nUMERO_LAVORATORIField;

        public TIPO_QUALIFICA QUALIFICA
        {
            get
            {
                return this.qUALIFICAField;
            }
            set
            {
                this.qUALIFICAField = value;

            }
        }

        public System.Int32 NUMERO_SETTIMANA
        {
            get
            {
                return this.nUMERO_SETTIMANAField;
            }
            set
            {
                this.nUMERO_SETTIMANAField = value;

            }
        }

        public System.Int32 NUMERO_LAVORATORI
        {
            get
            {
                return this.nUMERO_LAVORATORIField;
            }
            set
            {
                this.nUMERO_LAVORATORIField = value;

            }
        }
    }

}
