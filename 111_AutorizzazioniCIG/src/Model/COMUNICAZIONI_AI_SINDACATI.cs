/*
 * Holds the data of one COMUNICAZIONI_AI_SINDACATI element as get/set properties over private
 * fields, shaped for XmlSerializer. Each optional value type has a bool ...Specified property
 * marked XmlIgnore. The serializer writes the value only while that flag is true, and sets the
 * flag when it reads the element, so callers must set both the value and its flag.
 * PROCEDURA_CONSULTAZIONE_SINDACALE has no flag and is always written.
 */
using System.Xml.Serialization;
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class COMUNICAZIONI_AI_SINDACATI
    {
        private SI_NO pROCEDURA_CONSULTAZIONE_SINDACALEField;
        private DominioModoInvioComunicazioneSindacale mODO_INVIO_COMUNICAZIONE_SINDACALEField;
        private bool mODO_INVIO_COMUNICAZIONE_SINDACALEFieldSpecified;
        private System.DateTime dATA_INVIO_COMUNICAZIONEField;
        private bool dATA_INVIO_COMUNICAZIONEFieldSpecified;
        private System.DateTime dATA_CONSULTAZIONEField;
        private bool dATA_CONSULTAZIONEFieldSpecified;
        private string mOTIVO_MANCATA_CONSULTAZIONEField;

        /// <summary>
        /// Without this line the field would start at the enum's zero value. With it, a new
        /// instance writes N.
        /// </summary>
        public COMUNICAZIONI_AI_SINDACATI()
        {
            this.pROCEDURA_CONSULTAZIONE_SINDACALEField = SI_NO.N;
        }
        public SI_NO PROCEDURA_CONSULTAZIONE_SINDACALE
        {
            get
            {
                return this.pROCEDURA_CONSULTAZIONE_SINDACALEField;
            }
            set
            {
                this.pROCEDURA_CONSULTAZIONE_SINDACALEField = value;
            }
        }

        /// <summary>
        /// Assigning a mode alone writes nothing; MODO_INVIO_COMUNICAZIONE_SINDACALESpecified must
        /// also be true.
        /// </summary>
        public DominioModoInvioComunicazioneSindacale MODO_INVIO_COMUNICAZIONE_SINDACALE
        {
            get
            {
                return this.mODO_INVIO_COMUNICAZIONE_SINDACALEField;
            }
            set
            {
                this.mODO_INVIO_COMUNICAZIONE_SINDACALEField = value;
            }
        }
        [XmlIgnore]

        public bool MODO_INVIO_COMUNICAZIONE_SINDACALESpecified
        {
            get
            {
                return this.mODO_INVIO_COMUNICAZIONE_SINDACALEFieldSpecified;
            }
            set
            {
                this.mODO_INVIO_COMUNICAZIONE_SINDACALEFieldSpecified = value;
            }
        }


        /// <summary>
        /// While the flag is false the date is left out, instead of being written as
        /// DateTime.MinValue, which an unset DateTime holds.
        /// </summary>
        public System.DateTime DATA_INVIO_COMUNICAZIONE
        {
            get
            {
                return this.dATA_INVIO_COMUNICAZIONEField;
            }
            set
            {
                this.dATA_INVIO_COMUNICAZIONEField = value;
            }
        }
        [XmlIgnore]

        public bool DATA_INVIO_COMUNICAZIONESpecified
        {
            get
            {
                return this.dATA_INVIO_COMUNICAZIONEFieldSpecified;
            }
            set
            {
                this.dATA_INVIO_COMUNICAZIONEFieldSpecified = value;
            }
        }


        /// <summary>
        /// DATA_CONSULTAZIONE and DATA_INVIO_COMUNICAZIONE have separate flags, so setting one
        /// leaves the other omitted unless its own flag is also set.
        /// </summary>
        public System.DateTime DATA_CONSULTAZIONE
        {
            get
            {
                return this.dATA_CONSULTAZIONEField;
            }
            set
            {
                this.dATA_CONSULTAZIONEField = value;
            }
        }
        [XmlIgnore]

        public bool DATA_CONSULTAZIONESpecified
        {
            get
            {
                return this.dATA_CONSULTAZIONEFieldSpecified;
            }
            set
            {
                this.dATA_CONSULTAZIONEFieldSpecified = value;
            }
        }


        /// <summary>
        /// A string needs no flag: a null value writes no element, while an empty string writes an
        /// empty element.
        /// </summary>
        public string MOTIVO_MANCATA_CONSULTAZIONE
        {
            get
            {
                return this.mOTIVO_MANCATA_CONSULTAZIONEField;
            }
            set
            {
                this.mOTIVO_MANCATA_CONSULTAZIONEField = value;
            }
        }
    }
}
