/*
 * Holds one entry of the ELENCO_LAVORATORI_INTERESSATI list as plain properties over private
 * fields, for reading and writing with XmlSerializer. The setters only store values: nothing is
 * validated and no change is signalled. Optional int and enum values sit beside an [XmlIgnore]
 * bool Specified property. XmlSerializer reads that flag to decide whether to write the element,
 * and sets it when it reads one. A caller who assigns a value must also set its flag, or the value
 * is dropped on export. FLAG_CIG is handled another way, through a default value of N.
 */
using System.ComponentModel;
using System.Xml.Serialization;

namespace AutorizzazioniCIG.Model
{
    public class ELENCO_LAVORATORI_INTERESSATI
    {
        /// <summary>
        /// PROGRESSIVO_DIPENDENTE has no Specified flag, so it is written on every export, as 0 if
        /// never assigned.
        /// </summary>
        private int pROGRESSIVO_DIPENDENTEField;

        /// <summary>
        /// XmlSerializer omits a null string rather than writing an empty element. Nothing here
        /// checks the length or format of CODICE_FISCALE.
        /// </summary>
        private string cODICE_FISCALEField;

        /// <summary>
        /// QUALIFICA has no Specified flag, so it is always exported, even when it was never
        /// assigned.
        /// </summary>
        private TIPO_QUALIFICA qUALIFICAField;

        /// <summary>
        /// Each balance is a pair of an accrued value and a used value, each with bridator own flag. The
        /// code does not require both halves of a pair to be present together, or used to be no
        /// more than accrued.
        /// </summary>
        private int fERIE_IN_CORSO_MATURATEField;
        private bool fERIE_IN_CORSO_MATURATEFieldSpecified;

        private int fERIE_IN_CORSO_GODUTEField;
        private bool fERIE_IN_CORSO_GODUTEFieldSpecified;

        private int fERIE_PREGRESSE_MATURATEField;
        private bool fERIE_PREGRESSE_MATURATEFieldSpecified;

        private int fERIE_PREGRESSE_GODUTEField;
        private bool fERIE_PREGRESSE_GODUTEFieldSpecified;

        private int rIPOSI_MATURATIField;
        private bool rIPOSI_MATURATIFieldSpecified;

        private int rIPOSI_GODUTIField;
        private bool rIPOSI_GODUTIFieldSpecified;

        /// <summary>
        /// Starts as N from the constructor, which matches the [DefaultValue] on FLAG_CIG. An entry
        /// that never changes it leaves the element out on export, and it reads back as N when the
        /// element is absent.
        /// </summary>
        private SI_NO fLAG_CIGField;


        /// <summary>
        /// Unlike QUALIFICA, this enum is optional: it is written only while TIPO_RAPPORTOSpecified
        /// is true.
        /// </summary>
        private DominioTipoRapporto tIPO_RAPPORTOField;
        private bool tIPO_RAPPORTOFieldSpecified;

        /// <summary>
        /// XmlSerializer creates instances through this parameterless constructor. Without the
        /// assignment, a new or imported entry that lacks the element would hold the enum's zero
        /// value rather than the declared default N.
        /// </summary>
        public ELENCO_LAVORATORI_INTERESSATI()
        {
            fLAG_CIGField = SI_NO.N;
        }

        public int PROGRESSIVO_DIPENDENTE
        {
            get
            {
                return this.pROGRESSIVO_DIPENDENTEField;
            }
            set
            {
                this.pROGRESSIVO_DIPENDENTEField = value;

            }
        }

        public string CODICE_FISCALE
        {
            get
            {
                return this.cODICE_FISCALEField;
            }
            set
            {
                this.cODICE_FISCALEField = value;

            }
        }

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

        public int FERIE_IN_CORSO_MATURATE
        {
            get
            {
                return this.fERIE_IN_CORSO_MATURATEField;
            }
            set
            {
                this.fERIE_IN_CORSO_MATURATEField = value;

            }
        }

        /// <summary>
        /// [XmlIgnore] keeps the flag itself out of the XML, while the serializer still finds it by
        /// name and uses it to gate FERIE_IN_CORSO_MATURATE. Example: a value of 12 with the flag
        /// false exports no element for it.
        /// </summary>
        [XmlIgnore]
        public bool FERIE_IN_CORSO_MATURATESpecified
        {
            get
            {
                return this.fERIE_IN_CORSO_MATURATEFieldSpecified;
            }
            set
            {
                this.fERIE_IN_CORSO_MATURATEFieldSpecified = value;

            }
        }

        public int FERIE_IN_CORSO_GODUTE
        {
            get
            {
                return this.fERIE_IN_CORSO_GODUTEField;
            }
            set
            {
                this.fERIE_IN_CORSO_GODUTEField = value;

            }
        }

        [XmlIgnore]
        public bool FERIE_IN_CORSO_GODUTESpecified
        {
            get
            {
                return this.fERIE_IN_CORSO_GODUTEFieldSpecified;
            }
            set
            {
                this.fERIE_IN_CORSO_GODUTEFieldSpecified = value;

            }
        }

        public int FERIE_PREGRESSE_MATURATE
        {
            get
            {
                return this.fERIE_PREGRESSE_MATURATEField;
            }
            set
            {
                this.fERIE_PREGRESSE_MATURATEField = value;

            }
        }

        [XmlIgnore]
        public bool FERIE_PREGRESSE_MATURATESpecified
        {
            get
            {
                return this.fERIE_PREGRESSE_MATURATEFieldSpecified;
            }
            set
            {
                this.fERIE_PREGRESSE_MATURATEFieldSpecified = value;

            }
        }

        public int FERIE_PREGRESSE_GODUTE
        {
            get
            {
                return this.fERIE_PREGRESSE_GODUTEField;
            }
            set
            {
                this.fERIE_PREGRESSE_GODUTEField = value;

            }
        }

        [XmlIgnore]
        public bool FERIE_PREGRESSE_GODUTESpecified
        {
            get
            {
                return this.fERIE_PREGRESSE_GODUTEFieldSpecified;
            }
            set
            {
                this.fERIE_PREGRESSE_GODUTEFieldSpecified = value;

            }
        }

        /// <summary>
        /// Rest balances follow the same accrued and used pattern, each gated by bridator own flag.
        /// </summary>
        public int RIPOSI_MATURATI
        {
            get
            {
                return this.rIPOSI_MATURATIField;
            }
            set
            {
                this.rIPOSI_MATURATIField = value;

            }
        }

        [XmlIgnore]
        public bool RIPOSI_MATURATISpecified
        {
            get
            {
                return this.rIPOSI_MATURATIFieldSpecified;
            }
            set
            {
                this.rIPOSI_MATURATIFieldSpecified = value;

            }
        }

        public int RIPOSI_GODUTI
        {
            get
            {
                return this.rIPOSI_GODUTIField;
            }
            set
            {
                this.rIPOSI_GODUTIField = value;

            }
        }

        [XmlIgnore]
        public bool RIPOSI_GODUTISpecified
        {
            get
            {
                return this.rIPOSI_GODUTIFieldSpecified;
            }
            set
            {
                this.rIPOSI_GODUTIFieldSpecified = value;

            }
        }

        /// <summary>
        /// DefaultValue makes XmlSerializer skip the element whenever the value equals N, so only a
        /// value other than N is written.
        /// </summary>
        [DefaultValue(SI_NO.N)]
        public SI_NO FLAG_CIG
        {
            get
            {
                return this.fLAG_CIGField;
            }
            set
            {
                this.fLAG_CIGField = value;

            }
        }


        public DominioTipoRapporto TIPO_RAPPORTO
        {
            get
            {
                return this.tIPO_RAPPORTOField;
            }
            set
            {
                this.tIPO_RAPPORTOField = value;

            }
        }

        [XmlIgnore]
        public bool TIPO_RAPPORTOSpecified
        {
            get
            {
                return this.tIPO_RAPPORTOFieldSpecified;
            }
            set
            {
                this.tIPO_RAPPORTOFieldSpecified = value;

            }
        }
    }
}
