/*
 * Holds one QUALIFICA and five optional counts. Each count is an int beside an [XmlIgnore]
 * Specified bool that XmlSerializer checks on export and sets on import. No rule links the counts:
 * ADDETTI_IN_CIG may exceed ADDETTI, and negative values are accepted, since every setter just
 * stores its argument.
 */
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Counts for one qualification within a department. Every count is optional and is exported
    /// only when bridator Specified flag is true.
    /// </summary>
    public class LAVORATORI_ADDETTI_DISTRIBUZIONE_DETTAGLIO
    {
        /// <summary>
        /// QUALIFICA has no flag and is always written, so a row still names its qualification when
        /// every count is omitted.
        /// </summary>
        private TIPO_QUALIFICA qUALIFICAField;

        /// <summary>
        /// Example: ADDETTI = 10 with ADDETTISpecified true, and ADDETTI_IN_CIG = 4 with its flag
        /// left false, exports only the first count. On import the missing count reads back as 0
        /// with its flag false, which tells it apart from an explicit 0 whose flag is true.
        /// </summary>
        private int aDDETTIField;
        private bool aDDETTIFieldSpecified;

        private int aDDETTI_IN_CIGField;
        private bool aDDETTI_IN_CIGFieldSpecified;

        /// <summary>
        /// The two three-month counts are independent fields with separate flags, and setting one
        /// does not imply the other.
        /// </summary>
        private int aSSUNTI_3_MESI_PRECEDENTIField;
        private bool aSSUNTI_3_MESI_PRECEDENTIFieldSpecified;

        private int lICENZIATI_3_MESI_PRECEDENTIField;
        private bool lICENZIATI_3_MESI_PRECEDENTIFieldSpecified;

        /// <summary>
        /// LICENZIAMENTI_NEL_PERIODO is kept apart from LICENZIATI_3_MESI_PRECEDENTI; the code
        /// neither sums nor compares them.
        /// </summary>
        private int lICENZIAMENTI_NEL_PERIODOField;
        private bool lICENZIAMENTI_NEL_PERIODOFieldSpecified;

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

        public int ADDETTI
        {
            get
            {
                return this.aDDETTIField;
            }
            set
            {
                this.aDDETTIField = value;

            }
        }

        /// <summary>
        /// [XmlIgnore] matters here: without it, the serializer would also emit an ADDETTISpecified
        /// element as if it were data.
        /// </summary>
        [XmlIgnore]
        public bool ADDETTISpecified
        {
            get
            {
                return this.aDDETTIFieldSpecified;
            }
            set
            {
                this.aDDETTIFieldSpecified = value;

            }
        }

        public int ADDETTI_IN_CIG
        {
            get
            {
                return this.aDDETTI_IN_CIGField;
            }
            set
            {
                this.aDDETTI_IN_CIGField = value;

            }
        }

        [XmlIgnore]
        public bool ADDETTI_IN_CIGSpecified
        {
            get
            {
                return this.aDDETTI_IN_CIGFieldSpecified;
            }
            set
            {
                this.aDDETTI_IN_CIGFieldSpecified = value;

            }
        }

        public int ASSUNTI_3_MESI_PRECEDENTI
        {
            get
            {
                return this.aSSUNTI_3_MESI_PRECEDENTIField;
            }
            set
            {
                this.aSSUNTI_3_MESI_PRECEDENTIField = value;

            }
        }

        [XmlIgnore]
        public bool ASSUNTI_3_MESI_PRECEDENTISpecified
        {
            get
            {
                return this.aSSUNTI_3_MESI_PRECEDENTIFieldSpecified;
            }
            set
            {
                this.aSSUNTI_3_MESI_PRECEDENTIFieldSpecified = value;

            }
        }

        public int LICENZIATI_3_MESI_PRECEDENTI
        {
            get
            {
                return this.lICENZIATI_3_MESI_PRECEDENTIField;
            }
            set
            {
                this.lICENZIATI_3_MESI_PRECEDENTIField = value;

            }
        }

        [XmlIgnore]
        public bool LICENZIATI_3_MESI_PRECEDENTISpecified
        {
            get
            {
                return this.lICENZIATI_3_MESI_PRECEDENTIFieldSpecified;
            }
            set
            {
                this.lICENZIATI_3_MESI_PRECEDENTIFieldSpecified = value;

            }
        }

        public int LICENZIAMENTI_NEL_PERIODO
        {
            get
            {
                return this.lICENZIAMENTI_NEL_PERIODOField;
            }
            set
            {
                this.lICENZIAMENTI_NEL_PERIODOField = value;

            }
        }

        [XmlIgnore]
        public bool LICENZIAMENTI_NEL_PERIODOSpecified
        {
            get
            {
                return this.lICENZIAMENTI_NEL_PERIODOFieldSpecified;
            }
            set
            {
                this.lICENZIAMENTI_NEL_PERIODOFieldSpecified = value;

            }
        }
    }

}
