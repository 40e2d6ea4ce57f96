/*
 * Describes one RIPRESA_ATTIVITA_AVVENUTA item for XmlSerializer: a date, an SI_NO indicator, four
 * worker counts and a DESCRIZIONE_CANTIERE string. The date is optional through
 * DATA_RIPRESASpecified. The indicator starts at N in the constructor and carries
 * DefaultValue(SI_NO.N), so the serializer omits it while it is N, and a document without that
 * element reads back as N. RIPRESA_ATTIVITA keeps a list of these items.
 */
using System.Xml.Serialization;
using System;
using System.ComponentModel;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// One resumption of work that has taken place. Each count is paired with bridator own Specified
    /// flag, so a count of 0 can be told apart from an absent count.
    /// </summary>
    public class RIPRESA_ATTIVITA_AVVENUTA
    {
        private System.DateTime dATA_RIPRESAField;
        private bool dATA_RIPRESAFieldSpecified;
        private SI_NO iNDICATORE_RIPRESA_TUTTI_LAVORATORIField;
        private int oPERAI_SOSPESIField;
        private bool oPERAI_SOSPESIFieldSpecified;
        private int oPERAI_ORARIO_RIDOTTOField;
        private bool oPERAI_ORARIO_RIDOTTOFieldSpecified;
        private int iMPIEGATI_SOSPESIField;
        private bool iMPIEGATI_SOSPESIFieldSpecified;
        private int iMPIEGATI_ORARIO_RIDOTTOField;
        private bool iMPIEGATI_ORARIO_RIDOTTOFieldSpecified;
        private string dESCRIZIONE_CANTIEREField;

        /// <summary>
        /// This value must match the DefaultValue attribute on the indicator. If the constructor
        /// set another member, an N would be skipped on write and then read back as that other
        /// member.
        /// </summary>
        public RIPRESA_ATTIVITA_AVVENUTA()
        {
            this.iNDICATORE_RIPRESA_TUTTI_LAVORATORIField = SI_NO.N;
        }
        /// <summary>
        /// Unset, the field holds DateTime.MinValue, which is never written while
        /// DATA_RIPRESASpecified is false.
        /// </summary>
        public System.DateTime DATA_RIPRESA
        {
            get
            {
                return this.dATA_RIPRESAField;
            }
            set
            {
                this.dATA_RIPRESAField = value;
            }
        }
        [XmlIgnore]

        public bool DATA_RIPRESASpecified
        {
            get
            {
                return this.dATA_RIPRESAFieldSpecified;
            }
            set
            {
                this.dATA_RIPRESAFieldSpecified = value;
            }
        }
        /// <summary>
        /// Trace: with the indicator at N no element is written. Set to any other member, the
        /// element is written with that value.
        /// </summary>
        [DefaultValue(SI_NO.N)]

        public SI_NO INDICATORE_RIPRESA_TUTTI_LAVORATORI
        {
            get
            {
                return this.iNDICATORE_RIPRESA_TUTTI_LAVORATORIField;
            }
            set
            {
                this.iNDICATORE_RIPRESA_TUTTI_LAVORATORIField = value;
            }
        }


        /// <summary>
        /// The four counts are independent ints. Nothing checks them against one another or against
        /// the indicator.
        /// </summary>
        public int OPERAI_SOSPESI
        {
            get
            {
                return this.oPERAI_SOSPESIField;
            }
            set
            {
                this.oPERAI_SOSPESIField = value;
            }
        }
        /// <summary>
        /// Reading a document that contains OPERAI_SOSPESI sets this flag to true, so a round trip
        /// keeps an explicit 0.
        /// </summary>
        [XmlIgnore]

        public bool OPERAI_SOSPESISpecified
        {
            get
            {
                return this.oPERAI_SOSPESIFieldSpecified;
            }
            set
            {
                this.oPERAI_SOSPESIFieldSpecified = value;
            }
        }


        public int OPERAI_ORARIO_RIDOTTO
        {
            get
            {
                return this.oPERAI_ORARIO_RIDOTTOField;
            }
            set
            {
                this.oPERAI_ORARIO_RIDOTTOField = value;
            }
        }
        [XmlIgnore]

        public bool OPERAI_ORARIO_RIDOTTOSpecified
        {
            get
            {
                return this.oPERAI_ORARIO_RIDOTTOFieldSpecified;
            }
            set
            {
                this.oPERAI_ORARIO_RIDOTTOFieldSpecified = value;
            }
        }


        public int IMPIEGATI_SOSPESI
        {
            get
            {
                return this.iMPIEGATI_SOSPESIField;
            }
            set
            {
                this.iMPIEGATI_SOSPESIField = value;
            }
        }
        [XmlIgnore]

        public bool IMPIEGATI_SOSPESISpecified
        {
            get
            {
                return this.iMPIEGATI_SOSPESIFieldSpecified;
            }
            set
            {
                this.iMPIEGATI_SOSPESIFieldSpecified = value;
            }
        }


        public int IMPIEGATI_ORARIO_RIDOTTO
        {
            get
            {
                return this.iMPIEGATI_ORARIO_RIDOTTOField;
            }
            set
            {
                this.iMPIEGATI_ORARIO_RIDOTTOField = value;
            }
        }
        [XmlIgnore]

        public bool IMPIEGATI_ORARIO_RIDOTTOSpecified
        {
            get
            {
                return this.iMPIEGATI_ORARIO_RIDOTTOFieldSpecified;
            }
            set
            {
                this.iMPIEGATI_ORARIO_RIDOTTOFieldSpecified = value;
            }
        }


        /// <summary>
        /// No flag is needed for a string: null omits the element, while an empty string writes an
        /// empty one.
        /// </summary>
        public string DESCRIZIONE_CANTIERE
        {
            get
            {
                return this.dESCRIZIONE_CANTIEREField;
            }
            set
            {
                this.dESCRIZIONE_CANTIEREField = value;
            }
        }
    }
}
