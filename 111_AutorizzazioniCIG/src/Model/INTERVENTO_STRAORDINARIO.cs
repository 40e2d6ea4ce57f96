/*
 * Holds an INTERVENTO_STRAORDINARIO record for XmlSerializer: an SI_NO indicator, a presentation
 * date, a MOTIVO text, a worker count and a REPARTI_INTERESSATI text. The indicator has neither a
 * flag nor a constructor default, so unless assigned it always serializes at the enum's zero
 * value. The date and the count are optional through XmlIgnore ...Specified flags, and the two
 * strings are left out when null.
 */
using System.Xml.Serialization;
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class INTERVENTO_STRAORDINARIO
    {
        private SI_NO iNDICATORE_INTERVENTO_STRAORDINARIOField;
        private System.DateTime dATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOField;
        private bool dATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOFieldSpecified;
        private string mOTIVOField;
        private int nUMERO_LAVORATORIField;
        private bool nUMERO_LAVORATORIFieldSpecified;
        private string rEPARTI_INTERESSATIField;

        public SI_NO INDICATORE_INTERVENTO_STRAORDINARIO
        {
            get
            {
                return this.iNDICATORE_INTERVENTO_STRAORDINARIOField;
            }
            set
            {
                this.iNDICATORE_INTERVENTO_STRAORDINARIOField = value;
            }
        }


        public System.DateTime DATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIO
        {
            get
            {
                return this.dATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOField;
            }
            set
            {
                this.dATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOField = value;
            }
        }
        /// <summary>
        /// Without this flag an unset date would be written as DateTime.MinValue. With the flag
        /// false, the element is dropped.
        /// </summary>
        [XmlIgnore]

        public bool DATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOSpecified
        {
            get
            {
                return this.dATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOFieldSpecified;
            }
            set
            {
                this.dATA_PRESENTAZIONE_INTERVENTO_STRAORDINARIOFieldSpecified = value;
            }
        }


        public string MOTIVO
        {
            get
            {
                return this.mOTIVOField;
            }
            set
            {
                this.mOTIVOField = value;
            }
        }


        /// <summary>
        /// A count of 0 is written only if NUMERO_LAVORATORISpecified is true. Nothing ties the
        /// count to the indicator's value.
        /// </summary>
        public int NUMERO_LAVORATORI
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
        [XmlIgnore]

        public bool NUMERO_LAVORATORISpecified
        {
            get
            {
                return this.nUMERO_LAVORATORIFieldSpecified;
            }
            set
            {
                this.nUMERO_LAVORATORIFieldSpecified = value;
            }
        }


        /// <summary>
        /// A single string, not a list, so any split into several entries lives in its text.
        /// </summary>
        public string REPARTI_INTERESSATI
        {
            get
            {
                return this.rEPARTI_INTERESSATIField;
            }
            set
            {
                this.rEPARTI_INTERESSATIField = value;
            }
        }
    }
}
