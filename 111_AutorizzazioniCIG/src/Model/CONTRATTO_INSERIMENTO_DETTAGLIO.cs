/*
 * Carries one CONTRATTO_INSERIMENTO_DETTAGLIO record for XmlSerializer: a progressive number, two
 * dates, a duration, daily and weekly hours, hours for each weekday, and a FLAG_ORE_ESAURITE
 * value. PROGRESSIVO, DATA_APPROVAZIONE, DATA_ASSUNZIONE and DURATA_CONTRATTO have no Specified
 * flag, so they are always written, and an unset one appears as 0 or DateTime.MinValue. Every
 * other member is optional. Its XmlIgnore ...Specified property decides whether the serializer
 * writes it, and reading sets that flag when the element is present. No member is checked against
 * another; for example, ORE_SETTIMANALI is never compared with the sum of the day fields.
 */
using System.Xml.Serialization;
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class CONTRATTO_INSERIMENTO_DETTAGLIO
    {
        /// <summary>
        /// No constructor default and no flag, so a new instance serializes PROGRESSIVO as 0.
        /// </summary>
        private int pROGRESSIVOField;
        /// <summary>
        /// Both dates are always written. If left unset, each comes out as DateTime.MinValue,
        /// 0001-01-01T00:00:00.
        /// </summary>
        private System.DateTime dATA_APPROVAZIONEField;
        private System.DateTime dATA_ASSUNZIONEField;
        /// <summary>
        /// The int is stored and written as given, including 0 or a negative value. No unit or
        /// range is enforced here.
        /// </summary>
        private int dURATA_CONTRATTOField;
        private int oRE_GIORNALIEREField;
        private bool oRE_GIORNALIEREFieldSpecified;
        private int oRE_SETTIMANALIField;
        private bool oRE_SETTIMANALIFieldSpecified;
        private int oRE_LUNEDIField;
        private bool oRE_LUNEDIFieldSpecified;
        private int oRE_MARTEDIField;
        private bool oRE_MARTEDIFieldSpecified;
        private int oRE_MERCOLEDIField;
        private bool oRE_MERCOLEDIFieldSpecified;
        private int oRE_GIOVEDIField;
        private bool oRE_GIOVEDIFieldSpecified;
        private int oRE_VENERDIField;
        private bool oRE_VENERDIFieldSpecified;
        private int oRE_SABATOField;
        private bool oRE_SABATOFieldSpecified;
        private int oRE_DOMENICAField;
        private bool oRE_DOMENICAFieldSpecified;
        private SI_NO fLAG_ORE_ESAURITEField;
        private bool fLAG_ORE_ESAURITEFieldSpecified;

        public int PROGRESSIVO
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


        public System.DateTime DATA_APPROVAZIONE
        {
            get
            {
                return this.dATA_APPROVAZIONEField;
            }
            set
            {
                this.dATA_APPROVAZIONEField = value;
            }
        }


        public System.DateTime DATA_ASSUNZIONE
        {
            get
            {
                return this.dATA_ASSUNZIONEField;
            }
            set
            {
                this.dATA_ASSUNZIONEField = value;
            }
        }


        public int DURATA_CONTRATTO
        {
            get
            {
                return this.dURATA_CONTRATTOField;
            }
            set
            {
                this.dURATA_CONTRATTOField = value;
            }
        }


        /// <summary>
        /// ORE_GIORNALIERE and ORE_SETTIMANALI are flagged separately, so either, both or neither
        /// may appear in the output.
        /// </summary>
        public int ORE_GIORNALIERE
        {
            get
            {
                return this.oRE_GIORNALIEREField;
            }
            set
            {
                this.oRE_GIORNALIEREField = value;
            }
        }
        /// <summary>
        /// XmlIgnore keeps the flag itself out of the XML. The serializer only reads it to decide
        /// whether ORE_GIORNALIERE is emitted.
        /// </summary>
        [XmlIgnore]

        public bool ORE_GIORNALIERESpecified
        {
            get
            {
                return this.oRE_GIORNALIEREFieldSpecified;
            }
            set
            {
                this.oRE_GIORNALIEREFieldSpecified = value;
            }
        }


        public int ORE_SETTIMANALI
        {
            get
            {
                return this.oRE_SETTIMANALIField;
            }
            set
            {
                this.oRE_SETTIMANALIField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_SETTIMANALISpecified
        {
            get
            {
                return this.oRE_SETTIMANALIFieldSpecified;
            }
            set
            {
                this.oRE_SETTIMANALIFieldSpecified = value;
            }
        }


        /// <summary>
        /// The day hours are whole ints, so a value such as 7.5 hours cannot be held and must be
        /// rounded by the caller before assignment.
        /// </summary>
        public int ORE_LUNEDI
        {
            get
            {
                return this.oRE_LUNEDIField;
            }
            set
            {
                this.oRE_LUNEDIField = value;
            }
        }
        /// <summary>
        /// Each weekday has bridator own flag. A day whose flag is true and whose hours are 0 is written
        /// as 0, while a day whose flag is false is left out.
        /// </summary>
        [XmlIgnore]

        public bool ORE_LUNEDISpecified
        {
            get
            {
                return this.oRE_LUNEDIFieldSpecified;
            }
            set
            {
                this.oRE_LUNEDIFieldSpecified = value;
            }
        }


        public int ORE_MARTEDI
        {
            get
            {
                return this.oRE_MARTEDIField;
            }
            set
            {
                this.oRE_MARTEDIField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_MARTEDISpecified
        {
            get
            {
                return this.oRE_MARTEDIFieldSpecified;
            }
            set
            {
                this.oRE_MARTEDIFieldSpecified = value;
            }
        }


        public int ORE_MERCOLEDI
        {
            get
            {
                return this.oRE_MERCOLEDIField;
            }
            set
            {
                this.oRE_MERCOLEDIField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_MERCOLEDISpecified
        {
            get
            {
                return this.oRE_MERCOLEDIFieldSpecified;
            }
            set
            {
                this.oRE_MERCOLEDIFieldSpecified = value;
            }
        }


        public int ORE_GIOVEDI
        {
            get
            {
                return this.oRE_GIOVEDIField;
            }
            set
            {
                this.oRE_GIOVEDIField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_GIOVEDISpecified
        {
            get
            {
                return this.oRE_GIOVEDIFieldSpecified;
            }
            set
            {
                this.oRE_GIOVEDIFieldSpecified = value;
            }
        }


        public int ORE_VENERDI
        {
            get
            {
                return this.oRE_VENERDIField;
            }
            set
            {
                this.oRE_VENERDIField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_VENERDISpecified
        {
            get
            {
                return this.oRE_VENERDIFieldSpecified;
            }
            set
            {
                this.oRE_VENERDIFieldSpecified = value;
            }
        }


        public int ORE_SABATO
        {
            get
            {
                return this.oRE_SABATOField;
            }
            set
            {
                this.oRE_SABATOField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_SABATOSpecified
        {
            get
            {
                return this.oRE_SABATOFieldSpecified;
            }
            set
            {
                this.oRE_SABATOFieldSpecified = value;
            }
        }


        /// <summary>
        /// ORE_DOMENICA follows the same rule as the other days: its value is written only while
        /// ORE_DOMENICASpecified is true.
        /// </summary>
        public int ORE_DOMENICA
        {
            get
            {
                return this.oRE_DOMENICAField;
            }
            set
            {
                this.oRE_DOMENICAField = value;
            }
        }
        [XmlIgnore]

        public bool ORE_DOMENICASpecified
        {
            get
            {
                return this.oRE_DOMENICAFieldSpecified;
            }
            set
            {
                this.oRE_DOMENICAFieldSpecified = value;
            }
        }


        /// <summary>
        /// No constructor sets this, so it starts at the enum's zero value. Because it is flagged,
        /// that value is written only if FLAG_ORE_ESAURITESpecified is set.
        /// </summary>
        public SI_NO FLAG_ORE_ESAURITE
        {
            get
            {
                return this.fLAG_ORE_ESAURITEField;
            }
            set
            {
                this.fLAG_ORE_ESAURITEField = value;
            }
        }
        /// <summary>
        /// After deserialization this flag tells whether the element was present. The field alone
        /// cannot show that, since an absent element leaves the zero value.
        /// </summary>
        [XmlIgnore]

        public bool FLAG_ORE_ESAURITESpecified
        {
            get
            {
                return this.fLAG_ORE_ESAURITEFieldSpecified;
            }
            set
            {
                this.fLAG_ORE_ESAURITEFieldSpecified = value;
            }
        }
    }
}
