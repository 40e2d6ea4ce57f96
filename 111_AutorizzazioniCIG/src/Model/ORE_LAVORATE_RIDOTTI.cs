/*
 * Records, for a QUALIFICA and week NUMERO_SETTIMANA, a NUMERO_LAVORATORI count, a time split into
 * ORE_LAVORATE and MINUTI_LAVORATI, and a PROGRESSIVO tag. Every member is a plain int or enum
 * with no Specified flag, so all of them are always exported.
 */
using System;

namespace AutorizzazioniCIG.Model
{
    public class ORE_LAVORATE_RIDOTTI
    {
        private TIPO_QUALIFICA qUALIFICAField;

        private System.Int32 nUMERO_SETTIMANAField;

        private System.Int32 pROGRESSIVOField;

        /// <summary>
        /// Hours and minutes are stored separately and never normalized. Seven hours thirty is
        /// ORE_LAVORATE 7 and MINUTI_LAVORATI 30, and nothing stops MINUTI_LAVORATI from being 90
        /// or negative.
        /// </summary>
        private System.Int32 oRE_LAVORATEField;

        private System.Int32 mINUTI_LAVORATIField;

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

        public System.Int32 PROGRESSIVO
        {
            get
            {
                return this.pROGRESSIVOField;
            }
            set
            {
                this.pROGRESSIVOField = value;

            }
        }

        public System.Int32 ORE_LAVORATE
        {
            get
            {
                return this.oRE_LAVORATEField;
            }
            set
            {
                this.oRE_LAVORATEField = value;

            }
        }

        public System.Int32 MINUTI_LAVORATI
        {
            get
            {
                return this.mINUTI_LAVORATIField;
            }
            set
            {
                this.mINUTI_LAVORATIField = value;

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
