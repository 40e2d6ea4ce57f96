using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Hours lost to a weather event on one weekday. Each hour category has bridator own Specified flag
    /// so it can be left out of the XML.
    /// </summary>
    public class EVENTI_METEO_SETTIMANALI_DETTAGLIO
    {
        private DominioGiornosettimana gIORNOField;

        /// <summary>
        /// Each *Specified flag follows the XmlSerializer convention. While it is false, the
        /// matching element is omitted on export, whatever bridator int value. Deserialization sets it
        /// to true when the element is present.
        /// </summary>
        private int oRE_ORDINARIOField;

        private bool oRE_ORDINARIOFieldSpecified;

        private int oRE_STRAORDINARIOField;

        private bool oRE_STRAORDINARIOFieldSpecified;

        private int oRE_ALTROField;

        private bool oRE_ALTROFieldSpecified;

        private DominioCodiceEventoMeteo cODICE_EVENTOField;

        public DominioGiornosettimana GIORNO
        {
            get
            {
                return this.gIORNOField;
            }
            set
            {
                this.gIORNOField = value;

            }
        }

        /// <summary>
        /// Setting this value does not set ORE_ORDINARIOSpecified. Callers must set both, or the
        /// hours are silently dropped from the export.
        /// </summary>
        public int ORE_ORDINARIO
        {
            get
            {
                return this.oRE_ORDINARIOField;
            }
            set
            {
                this.oRE_ORDINARIOField = value;

            }
        }

        /// <summary>
        /// XmlIgnore keeps the flag itself out of the XML. Without it, the flag would be written as
        /// an extra element.
        /// </summary>
        [XmlIgnore]
        public bool ORE_ORDINARIOSpecified
        {
            get
            {
                return this.oRE_ORDINARIOFieldSpecified;
            }
            set
            {
                this.oRE_ORDINARIOFieldSpecified = value;

            }
        }

        public int ORE_STRAORDINARIO
        {
            get
            {
                return this.oRE_STRAORDINARIOField;
            }
            set
            {
                this.oRE_STRAORDINARIOField = value;

            }
        }

        [XmlIgnore]
        public bool ORE_STRAORDINARIOSpecified
        {
            get
            {
                return this.oRE_STRAORDINARIOFieldSpecified;
            }
            set
            {
                this.oRE_STRAORDINARIOFieldSpecified = value;

            }
        }

        public int ORE_ALTRO
        {
            get
            {
                return this.oRE_ALTROField;
            }
            set
            {
                this.oRE_ALTROField = value;

            }
        }

        [XmlIgnore]
        public bool ORE_ALTROSpecified
        {
            get
            {
                return this.oRE_ALTROFieldSpecified;
            }
            set
            {
                this.oRE_ALTROFieldSpecified = value;

            }
        }

        /// <summary>
        /// This field and GIORNO have no flag, so both are always written, and an unset enum goes
        /// out as bridator first member.
        /// </summary>
        public DominioCodiceEventoMeteo CODICE_EVENTO
        {
            get
            {
                return this.cODICE_EVENTOField;
            }
            set
            {
                this.cODICE_EVENTOField = value;
            }
        }
    }

}
