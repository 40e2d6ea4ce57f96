/*
 * Record holding PROGRESSIVO and NUMERO_LAVORATORI, three optional dates, and the free-text
 * strings MANSIONE and MOTIVAZIONI. Each date is a DateTime paired with an [XmlIgnore] Specified
 * bool, so the flag, not a null or sentinel date, shows that a date is absent. The class does no
 * checks: all three dates can be set at once, in any order, and none has to follow another.
 */
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class LAVORATORI_NOTIZIE_Edilizia
    {
        /// <summary>
        /// PROGRESSIVO and NUMERO_LAVORATORI have no flags and are always exported, as 0 if unset.
        /// </summary>
        private int pROGRESSIVOField;

        private System.Int32 nUMERO_LAVORATORIField;
        /// <summary>
        /// Example: setting DATA_ASSUNZIONE while leaving DATA_ASSUNZIONESpecified false exports no
        /// DATA_ASSUNZIONE element. After import, a missing element leaves DateTime.MinValue with
        /// the flag false.
        /// </summary>
        private System.DateTime dATA_ASSUNZIONEField;

        private System.Boolean dATA_ASSUNZIONEFieldSpecified;

        /// <summary>
        /// DATA_LICENZIAMENTO and DATA_DIMISSIONI do not exclude each other here; both flags may be
        /// true together.
        /// </summary>
        private System.DateTime dATA_LICENZIAMENTOField;

        private System.Boolean dATA_LICENZIAMENTOFieldSpecified;

        private System.DateTime dATA_DIMISSIONIField;
        private System.Boolean dATA_DIMISSIONIFieldSpecified;

        /// <summary>
        /// XmlSerializer omits null strings, and no length limit is enforced on MANSIONE or
        /// MOTIVAZIONI.
        /// </summary>
        private System.String mANSIONEField;

        private System.String mOTIVAZIONIField;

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

        [XmlIgnore]
        public System.Boolean DATA_ASSUNZIONESpecified
        {
            get
            {
                return this.dATA_ASSUNZIONEFieldSpecified;
            }
            set
            {
                this.dATA_ASSUNZIONEFieldSpecified = value;

            }
        }

        public System.DateTime DATA_LICENZIAMENTO
        {
            get
            {
                return this.dATA_LICENZIAMENTOField;
            }
            set
            {
                this.dATA_LICENZIAMENTOField = value;

            }
        }

        [XmlIgnore]
        public System.Boolean DATA_LICENZIAMENTOSpecified
        {
            get
            {
                return this.dATA_LICENZIAMENTOFieldSpecified;
            }
            set
            {
                this.dATA_LICENZIAMENTOFieldSpecified = value;

            }
        }

        public System.DateTime DATA_DIMISSIONI
        {
            get
            {
                return this.dATA_DIMISSIONIField;
            }
            set
            {
                this.dATA_DIMISSIONIField = value;

            }
        }


        [XmlIgnore]
        public System.Boolean DATA_DIMISSIONISpecified
        {
            get
            {
                return this.dATA_DIMISSIONIFieldSpecified;
            }
            set
            {
                this.dATA_DIMISSIONIFieldSpecified = value;

            }
        }

        public System.String MANSIONE
        {
            get
            {
                return this.mANSIONEField;
            }
            set
            {
                this.mANSIONEField = value;

            }
        }

        public System.String MOTIVAZIONI
        {
            get
            {
                return this.mOTIVAZIONIField;
            }
            set
            {
                this.mOTIVAZIONIField = value;

            }
        }
    }
}
