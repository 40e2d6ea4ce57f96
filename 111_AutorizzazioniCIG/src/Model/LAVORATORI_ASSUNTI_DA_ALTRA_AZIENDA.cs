/*
 * Record with a PROGRESSIVO, a NUMERO_LAVORATORI count, an optional DATA_ASSUNZIONE and an
 * AZIENDA_CHE_ASSUME string, shaped for XmlSerializer with no validation.
 */
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class LAVORATORI_ASSUNTI_DA_ALTRA_AZIENDA
    {
        private int pROGRESSIVOField;

        /// <summary>
        /// NUMERO_LAVORATORI has no flag and goes out as 0 when unset.
        /// </summary>
        private System.Int32 nUMERO_LAVORATORIField;

        /// <summary>
        /// A DateTime cannot be null, so DATA_ASSUNZIONESpecified marks whether a date was given.
        /// While it is false, the unset DateTime.MinValue is never exported.
        /// </summary>
        private System.DateTime dATA_ASSUNZIONEField;

        private System.Boolean dATA_ASSUNZIONEFieldSpecified;

        private System.String aZIENDA_CHE_ASSUMEField;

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

        public System.String AZIENDA_CHE_ASSUME
        {
            get
            {
                return this.aZIENDA_CHE_ASSUMEField;
            }
            set
            {
                this.aZIENDA_CHE_ASSUMEField = value;

            }
        }
    }
}
