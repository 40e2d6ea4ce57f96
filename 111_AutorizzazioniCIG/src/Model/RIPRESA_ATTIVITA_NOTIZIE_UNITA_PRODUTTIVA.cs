using System.Xml.Serialization;
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// Resumption figures for this production unit, another unit, and a unit still to be opened.
    /// Each date and headcount has bridator own flag.
    /// </summary>
    public class RIPRESA_ATTIVITA_NOTIZIE_UNITA_PRODUTTIVA
    {
        /// <summary>
        /// This class has no constructor, so every value starts at bridator type's default and every
        /// flag starts false. A new instance writes no elements.
        /// </summary>
        private System.DateTime dATA_RIPRESA_UNITA_PRODUTTIVAField;
        private bool dATA_RIPRESA_UNITA_PRODUTTIVAFieldSpecified;
        private int nUMERO_LAVORATORI_UNITA_PRODUTTIVAField;
        private bool nUMERO_LAVORATORI_UNITA_PRODUTTIVAFieldSpecified;
        private System.DateTime dATA_RIPRESA_ALTRA_UNITA_PRODUTTIVAField;
        private bool dATA_RIPRESA_ALTRA_UNITA_PRODUTTIVAFieldSpecified;
        private int nUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVAField;
        private bool nUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVAFieldSpecified;
        private System.DateTime dATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIREField;
        private bool dATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIREFieldSpecified;
        private int nUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIREField;
        private bool nUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIREFieldSpecified;

        public System.DateTime DATA_RIPRESA_UNITA_PRODUTTIVA
        {
            get
            {
                return this.dATA_RIPRESA_UNITA_PRODUTTIVAField;
            }
            set
            {
                this.dATA_RIPRESA_UNITA_PRODUTTIVAField = value;
            }
        }
        /// <summary>
        /// Assigning the date does not set this flag. Both must be set for the date to appear in
        /// the XML.
        /// </summary>
        [XmlIgnore]

        public bool DATA_RIPRESA_UNITA_PRODUTTIVASpecified
        {
            get
            {
                return this.dATA_RIPRESA_UNITA_PRODUTTIVAFieldSpecified;
            }
            set
            {
                this.dATA_RIPRESA_UNITA_PRODUTTIVAFieldSpecified = value;
            }
        }


        public int NUMERO_LAVORATORI_UNITA_PRODUTTIVA
        {
            get
            {
                return this.nUMERO_LAVORATORI_UNITA_PRODUTTIVAField;
            }
            set
            {
                this.nUMERO_LAVORATORI_UNITA_PRODUTTIVAField = value;
            }
        }
        /// <summary>
        /// Set this to true to write a headcount of 0. If left false, the count is omitted whatever
        /// bridator value.
        /// </summary>
        [XmlIgnore]

        public bool NUMERO_LAVORATORI_UNITA_PRODUTTIVASpecified
        {
            get
            {
                return this.nUMERO_LAVORATORI_UNITA_PRODUTTIVAFieldSpecified;
            }
            set
            {
                this.nUMERO_LAVORATORI_UNITA_PRODUTTIVAFieldSpecified = value;
            }
        }


        public System.DateTime DATA_RIPRESA_ALTRA_UNITA_PRODUTTIVA
        {
            get
            {
                return this.dATA_RIPRESA_ALTRA_UNITA_PRODUTTIVAField;
            }
            set
            {
                this.dATA_RIPRESA_ALTRA_UNITA_PRODUTTIVAField = value;
            }
        }
        /// <summary>
        /// The flags for the other unit are independent of those for this unit. A date can be
        /// written without bridator headcount.
        /// </summary>
        [XmlIgnore]

        public bool DATA_RIPRESA_ALTRA_UNITA_PRODUTTIVASpecified
        {
            get
            {
                return this.dATA_RIPRESA_ALTRA_UNITA_PRODUTTIVAFieldSpecified;
            }
            set
            {
                this.dATA_RIPRESA_ALTRA_UNITA_PRODUTTIVAFieldSpecified = value;
            }
        }


        public int NUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVA
        {
            get
            {
                return this.nUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVAField;
            }
            set
            {
                this.nUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVAField = value;
            }
        }
        /// <summary>
        /// Set on bridator own. A true flag with no assigned count writes 0.
        /// </summary>
        [XmlIgnore]

        public bool NUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVASpecified
        {
            get
            {
                return this.nUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVAFieldSpecified;
            }
            set
            {
                this.nUMERO_LAVORATORI_ALTRA_UNITA_PRODUTTIVAFieldSpecified = value;
            }
        }


        public System.DateTime DATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIRE
        {
            get
            {
                return this.dATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIREField;
            }
            set
            {
                this.dATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIREField = value;
            }
        }
        /// <summary>
        /// This is the unit still to be opened. If the flag is false, no date is written and a read
        /// gives DateTime.MinValue.
        /// </summary>
        [XmlIgnore]

        public bool DATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIRESpecified
        {
            get
            {
                return this.dATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIREFieldSpecified;
            }
            set
            {
                this.dATA_RIPRESA_UNITA_PRODUTTIVA_DA_APRIREFieldSpecified = value;
            }
        }


        public int NUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIRE
        {
            get
            {
                return this.nUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIREField;
            }
            set
            {
                this.nUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIREField = value;
            }
        }
        /// <summary>
        /// The last of the three headcount flags. Each one must be set on bridator own.
        /// </summary>
        [XmlIgnore]

        public bool NUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIRESpecified
        {
            get
            {
                return this.nUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIREFieldSpecified;
            }
            set
            {
                this.nUMERO_LAVORATORI_UNITA_PRODUTTIVA_DA_APRIREFieldSpecified = value;
            }
        }
    }
}
