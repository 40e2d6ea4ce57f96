/*
 * Stores five optional int balances, a leave period made of two optional dates, an optional
 * FISSATO_IN_BASE enum, and a PROGRESSIVO number. Each optional member is a value plus an
 * [XmlIgnore] Specified bool. XmlSerializer writes the element only while the bool is true, and
 * sets the bool when it reads the element. The setters only store what they are given, so a caller
 * must set a value and its flag together.
 */
using System;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    /// <summary>
    /// An industry-sector note with leave balances and a leave period for one entry. Every field
    /// except PROGRESSIVO is optional through bridator Specified flag.
    /// </summary>
    public class LAVORATORI_NOTIZIE_Industria
    {
        /// <summary>
        /// Because PROGRESSIVO has no flag, it is written even when 0. Nothing here checks that it
        /// is unique within the list.
        /// </summary>
        private int pROGRESSIVOField;

        /// <summary>
        /// The two FERIE ... MATURATE_E_NON_FRUITE counts are kept apart from FERIE_AGGIUNTIVE. The
        /// class never adds them together, so any total has to be computed by the caller.
        /// </summary>
        private System.Int32 fERIE_PREGRESSE_MATURATE_E_NON_FRUITEField;
        private bool fERIE_PREGRESSE_MATURATE_E_NON_FRUITEFieldSpecified;

        private System.Int32 fERIE_IN_CORSO_MATURATE_E_NON_FRUITEField;
        private bool fERIE_IN_CORSO_MATURATE_E_NON_FRUITEFieldSpecified;

        private System.Int32 fERIE_AGGIUNTIVEField;
        private bool fERIE_AGGIUNTIVEFieldSpecified;

        /// <summary>
        /// RIPOSI_COMPENSATIVI and PERMESSI_RETRIBUTIVI are plain counts with their own flags. An
        /// explicit 0 with its flag true is exported, whereas an unset 0 is not.
        /// </summary>
        private System.Int32 rIPOSI_COMPENSATIVIField;
        private bool rIPOSI_COMPENSATIVIFieldSpecified;

        private System.Int32 pERMESSI_RETRIBUTIVIField;
        private bool pERMESSI_RETRIBUTIVIFieldSpecified;

        /// <summary>
        /// The period is two independent dates: DAL may be set without AL, and AL may fall before
        /// DAL, because no setter compares them. Example: DAL with its flag true and AL with its
        /// flag false exports only the start of the period.
        /// </summary>
        private System.DateTime dATA_FRUIZIONE_FERIE_DALField;
        private bool dATA_FRUIZIONE_FERIE_DALFieldSpecified;

        private System.DateTime dATA_FRUIZIONE_FERIE_ALField;
        private bool dATA_FRUIZIONE_FERIE_ALFieldSpecified;

        private DominioFissatoInBase fISSATO_IN_BASEField;
        private bool fISSATO_IN_BASEFieldSpecified;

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

        public System.Int32 FERIE_PREGRESSE_MATURATE_E_NON_FRUITE
        {
            get
            {
                return this.fERIE_PREGRESSE_MATURATE_E_NON_FRUITEField;
            }
            set
            {
                this.fERIE_PREGRESSE_MATURATE_E_NON_FRUITEField = value;

            }
        }
        /// <summary>
        /// [XmlIgnore] keeps this bool from being written as an element of its own. It still gates
        /// the value, because the serializer finds it by the property name followed by Specified.
        /// </summary>
        [XmlIgnore]
        public bool FERIE_PREGRESSE_MATURATE_E_NON_FRUITESpecified
        {
            get
            {
                return this.fERIE_PREGRESSE_MATURATE_E_NON_FRUITEFieldSpecified;
            }
            set
            {
                this.fERIE_PREGRESSE_MATURATE_E_NON_FRUITEFieldSpecified = value;

            }
        }

        public System.Int32 FERIE_IN_CORSO_MATURATE_E_NON_FRUITE
        {
            get
            {
                return this.fERIE_IN_CORSO_MATURATE_E_NON_FRUITEField;
            }
            set
            {
                this.fERIE_IN_CORSO_MATURATE_E_NON_FRUITEField = value;

            }
        }
        [XmlIgnore]
        public bool FERIE_IN_CORSO_MATURATE_E_NON_FRUITESpecified
        {
            get
            {
                return this.fERIE_IN_CORSO_MATURATE_E_NON_FRUITEFieldSpecified;
            }
            set
            {
                this.fERIE_IN_CORSO_MATURATE_E_NON_FRUITEFieldSpecified = value;

            }
        }

        public System.Int32 FERIE_AGGIUNTIVE
        {
            get
            {
                return this.fERIE_AGGIUNTIVEField;
            }
            set
            {
                this.fERIE_AGGIUNTIVEField = value;

            }
        }

        [XmlIgnore]
        public bool FERIE_AGGIUNTIVESpecified
        {
            get
            {
                return this.fERIE_AGGIUNTIVEFieldSpecified;
            }
            set
            {
                this.fERIE_AGGIUNTIVEFieldSpecified = value;

            }
        }

        public System.Int32 RIPOSI_COMPENSATIVI
        {
            get
            {
                return this.rIPOSI_COMPENSATIVIField;
            }
            set
            {
                this.rIPOSI_COMPENSATIVIField = value;

            }
        }

        [XmlIgnore]
        public bool RIPOSI_COMPENSATIVISpecified
        {
            get
            {
                return this.rIPOSI_COMPENSATIVIFieldSpecified;
            }
            set
            {
                this.rIPOSI_COMPENSATIVIFieldSpecified = value;

            }
        }

        public System.Int32 PERMESSI_RETRIBUTIVI
        {
            get
            {
                return this.pERMESSI_RETRIBUTIVIField;
            }
            set
            {
                this.pERMESSI_RETRIBUTIVIField = value;

            }
        }

        [XmlIgnore]
        public bool PERMESSI_RETRIBUTIVISpecified
        {
            get
            {
                return this.pERMESSI_RETRIBUTIVIFieldSpecified;
            }
            set
            {
                this.pERMESSI_RETRIBUTIVIFieldSpecified = value;

            }
        }

        public System.DateTime DATA_FRUIZIONE_FERIE_DAL
        {
            get
            {
                return this.dATA_FRUIZIONE_FERIE_DALField;
            }
            set
            {
                this.dATA_FRUIZIONE_FERIE_DALField = value;

            }
        }
        /// <summary>
        /// Clearing this flag after an import drops the start date from the next export, while the
        /// DateTime stays in memory.
        /// </summary>
        [XmlIgnore]
        public bool DATA_FRUIZIONE_FERIE_DALSpecified
        {
            get
            {
                return this.dATA_FRUIZIONE_FERIE_DALFieldSpecified;
            }
            set
            {
                this.dATA_FRUIZIONE_FERIE_DALFieldSpecified = value;

            }
        }

        public System.DateTime DATA_FRUIZIONE_FERIE_AL
        {
            get
            {
                return this.dATA_FRUIZIONE_FERIE_ALField;
            }
            set
            {
                this.dATA_FRUIZIONE_FERIE_ALField = value;

            }
        }

        [XmlIgnore]
        public bool DATA_FRUIZIONE_FERIE_ALSpecified
        {
            get
            {
                return this.dATA_FRUIZIONE_FERIE_ALFieldSpecified;
            }
            set
            {
                this.dATA_FRUIZIONE_FERIE_ALFieldSpecified = value;

            }
        }
        /// <summary>
        /// The enum needs bridator Specified flag to be omitted. Otherwise bridator first member would be
        /// written by default.
        /// </summary>
        public DominioFissatoInBase FISSATO_IN_BASE
        {
            get
            {
                return this.fISSATO_IN_BASEField;
            }
            set
            {
                this.fISSATO_IN_BASEField = value;

            }
        }


        [XmlIgnore]
        public bool FISSATO_IN_BASESpecified
        {
            get
            {
                return this.fISSATO_IN_BASEFieldSpecified;
            }
            set
            {
                this.fISSATO_IN_BASEFieldSpecified = value;

            }
        }
    }

}
