namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class E0_PeriodoNelMese {
        
        private System.DateTime giornoInizioField;
        
        private System.DateTime giornoFineField;
        
        private InquadramentoLavPA inquadramentoLavPAField;
        
        private Gestioni gestioniField;
        
        private CodiceCessazione codiceCessazioneField;
        
        private bool codiceCessazioneFieldSpecified;
        
        private int numMensilitaField;
        
        private bool numMensilitaFieldSpecified;
        
        private string retribTeoricaTabellareTFRField;
        
        private string retribValutabileTFRField;
        
        private System.DateTime dataFineBeneficioCalamitaField;
        
        private bool dataFineBeneficioCalamitaFieldSpecified;
        
        private ConguaglioImponibile conguaglioImponibileField;
        
        private E0_PeriodoNelMeseAltroEnteVersante[] altroEnteVersanteField;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime GiornoInizio {
            get {
                return this.giornoInizioField;
            }
            set {
                this.giornoInizioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime GiornoFine {
            get {
                return this.giornoFineField;
            }
            set {
                this.giornoFineField = value;
            }
        }
        
        public InquadramentoLavPA InquadramentoLavPA {
            get {
                return this.inquadramentoLavPAField;
            }
            set {
                this.inquadramentoLavPAField = value;
            }
        }
        
        public Gestioni Gestioni {
            get {
                return this.gestioniField;
            }
            set {
                this.gestioniField = value;
            }
        }
        
        public CodiceCessazione CodiceCessazione {
            get {
                return this.codiceCessazioneField;
            }
            set {
                this.codiceCessazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool CodiceCessazioneSpecified {
            get {
                return this.codiceCessazioneFieldSpecified;
            }
            set {
                this.codiceCessazioneFieldSpecified = value;
            }
        }
        
        public int NumMensilita {
            get {
                return this.numMensilitaField;
            }
            set {
                this.numMensilitaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool NumMensilitaSpecified {
            get {
                return this.numMensilitaFieldSpecified;
            }
            set {
                this.numMensilitaFieldSpecified = value;
            }
        }
        
        public string RetribTeoricaTabellareTFR {
            get {
                return this.retribTeoricaTabellareTFRField;
            }
            set {
                this.retribTeoricaTabellareTFRField = value;
            }
        }
        
        public string RetribValutabileTFR {
            get {
                return this.retribValutabileTFRField;
            }
            set {
                this.retribValutabileTFRField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date")]
        public System.DateTime DataFineBeneficioCalamita {
            get {
                return this.dataFineBeneficioCalamitaField;
            }
            set {
                this.dataFineBeneficioCalamitaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataFineBeneficioCalamitaSpecified {
            get {
                return this.dataFineBeneficioCalamitaFieldSpecified;
            }
            set {
                this.dataFineBeneficioCalamitaFieldSpecified = value;
            }
        }
        
        public ConguaglioImponibile ConguaglioImponibile {
            get {
                return this.conguaglioImponibileField;
            }
            set {
                this.conguaglioImponibileField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("AltroEnteVersante", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public E0_PeriodoNelMeseAltroEnteVersante[] AltroEnteVersante {
            get {
                return this.altroEnteVersanteField;
            }
            set {
                this.altroEnteVersanteField = value;
            }
        }
    }
}
