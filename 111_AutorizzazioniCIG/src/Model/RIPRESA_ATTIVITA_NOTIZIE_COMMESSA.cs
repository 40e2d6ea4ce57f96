/*
 * Carries one RIPRESA_ATTIVITA_NOTIZIE_COMMESSA item for XmlSerializer: a DominioTipoCommessa
 * value, four free-text strings and three dates. The enum and each date are optional through
 * XmlIgnore ...Specified flags. The serializer writes each of them only while its flag is true,
 * and sets the flag when it reads the element. The strings have no flags and are written whenever
 * they are non-null. DURATA_DEI_LAVORI is held as text, so it is written exactly as given and
 * nothing parses it. RIPRESA_ATTIVITA keeps a list of these items.
 */
using System.Xml.Serialization;
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class RIPRESA_ATTIVITA_NOTIZIE_COMMESSA
    {
        /// <summary>
        /// No constructor assigns this field, so a new instance holds the enum's zero value until
        /// TIPO_COMMESSA is set.
        /// </summary>
        private DominioTipoCommessa tIPO_COMMESSAField;
        /// <summary>
        /// The enum defaults to bridator first member. Without this flag, that member is never written,
        /// even if it was chosen on purpose.
        /// </summary>
        private bool tIPO_COMMESSAFieldSpecified;
        private string mOTIVO_DELLA_RIPRESAField;
        private string eNTE_APPALTANTEField;
        private string gENERE_DEI_LAVORIField;
        private string dURATA_DEI_LAVORIField;
        private System.DateTime dATA_AGGIUDICAZIONEField;
        private bool dATA_AGGIUDICAZIONEFieldSpecified;
        private System.DateTime dATA_RILASCIO_LICENZAField;
        private bool dATA_RILASCIO_LICENZAFieldSpecified;
        private System.DateTime dATA_RICHIESTA_LICENZAField;
        private bool dATA_RICHIESTA_LICENZAFieldSpecified;

        public DominioTipoCommessa TIPO_COMMESSA
        {
            get
            {
                return this.tIPO_COMMESSAField;
            }
            set
            {
                this.tIPO_COMMESSAField = value;
            }
        }
        /// <summary>
        /// Setting TIPO_COMMESSA alone writes nothing; this property must also be set to true.
        /// </summary>
        [XmlIgnore]

        public bool TIPO_COMMESSASpecified
        {
            get
            {
                return this.tIPO_COMMESSAFieldSpecified;
            }
            set
            {
                this.tIPO_COMMESSAFieldSpecified = value;
            }
        }


        /// <summary>
        /// The four strings are independent. Null ones are skipped, and empty ones are written as
        /// empty elements.
        /// </summary>
        public string MOTIVO_DELLA_RIPRESA
        {
            get
            {
                return this.mOTIVO_DELLA_RIPRESAField;
            }
            set
            {
                this.mOTIVO_DELLA_RIPRESAField = value;
            }
        }


        public string ENTE_APPALTANTE
        {
            get
            {
                return this.eNTE_APPALTANTEField;
            }
            set
            {
                this.eNTE_APPALTANTEField = value;
            }
        }


        public string GENERE_DEI_LAVORI
        {
            get
            {
                return this.gENERE_DEI_LAVORIField;
            }
            set
            {
                this.gENERE_DEI_LAVORIField = value;
            }
        }


        public string DURATA_DEI_LAVORI
        {
            get
            {
                return this.dURATA_DEI_LAVORIField;
            }
            set
            {
                this.dURATA_DEI_LAVORIField = value;
            }
        }


        /// <summary>
        /// No order is enforced between the three dates. For example, DATA_RILASCIO_LICENZA may
        /// hold a value earlier than DATA_RICHIESTA_LICENZA.
        /// </summary>
        public System.DateTime DATA_AGGIUDICAZIONE
        {
            get
            {
                return this.dATA_AGGIUDICAZIONEField;
            }
            set
            {
                this.dATA_AGGIUDICAZIONEField = value;
            }
        }
        /// <summary>
        /// Each of the three dates has bridator own flag. Setting one date does not affect the others.
        /// </summary>
        [XmlIgnore]

        public bool DATA_AGGIUDICAZIONESpecified
        {
            get
            {
                return this.dATA_AGGIUDICAZIONEFieldSpecified;
            }
            set
            {
                this.dATA_AGGIUDICAZIONEFieldSpecified = value;
            }
        }


        public System.DateTime DATA_RILASCIO_LICENZA
        {
            get
            {
                return this.dATA_RILASCIO_LICENZAField;
            }
            set
            {
                this.dATA_RILASCIO_LICENZAField = value;
            }
        }
        /// <summary>
        /// If this flag is true while the date was never assigned, the output carries
        /// DateTime.MinValue for DATA_RILASCIO_LICENZA.
        /// </summary>
        [XmlIgnore]

        public bool DATA_RILASCIO_LICENZASpecified
        {
            get
            {
                return this.dATA_RILASCIO_LICENZAFieldSpecified;
            }
            set
            {
                this.dATA_RILASCIO_LICENZAFieldSpecified = value;
            }
        }


        public System.DateTime DATA_RICHIESTA_LICENZA
        {
            get
            {
                return this.dATA_RICHIESTA_LICENZAField;
            }
            set
            {
                this.dATA_RICHIESTA_LICENZAField = value;
            }
        }
        /// <summary>
        /// After a read, a false flag here means the document had no DATA_RICHIESTA_LICENZA, even
        /// though the date property then returns DateTime.MinValue.
        /// </summary>
        [XmlIgnore]

        public bool DATA_RICHIESTA_LICENZASpecified
        {
            get
            {
                return this.dATA_RICHIESTA_LICENZAFieldSpecified;
            }
            set
            {
                this.dATA_RICHIESTA_LICENZAFieldSpecified = value;
            }
        }
    }
}
