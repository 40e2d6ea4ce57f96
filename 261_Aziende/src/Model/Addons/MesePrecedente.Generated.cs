namespace Aziende.Model.Addons {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class MesePrecedente {
        
        private InquadramentoLavMP inquadramentoLavMPField;
        
        private RegimePost95 regimePost95Field;
        
        private bool regimePost95FieldSpecified;
        
        private string tipoApprendistatoField;
        
        private decimal unitaOperativaField;
        
        private bool unitaOperativaFieldSpecified;
        
        private string orarioContrattualeField;
        
        private string orarioGiornMedioContrattualeField;
        
        private string tipoApplCongedoParOreField;
        
        private string monteOreGiornEquivalenteField;
        
        private TipoPaga tipoPagaField;
        
        private bool tipoPagaFieldSpecified;
        
        private string divisoreOrarioContrField;
        
        private string percPartTimeField;
        
        private string percPartTimeMeseField;
        
        private int numMensilitaField;
        
        private bool numMensilitaFieldSpecified;
        
        private Assunzione assunzioneField;
        
        private Cessazione cessazioneField;
        
        private DatiRetributiviMesePrecedente[] datiRetributiviMesePrecedenteField;
        
        private ANF aNFField;
        
        private string tFRField;
        
        private string annoMeseMPField;
        
        /// <remarks/>
        public InquadramentoLavMP InquadramentoLavMP {
            get {
                return this.inquadramentoLavMPField;
            }
            set {
                this.inquadramentoLavMPField = value;
            }
        }
        
        /// <remarks/>
        public RegimePost95 RegimePost95 {
            get {
                return this.regimePost95Field;
            }
            set {
                this.regimePost95Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool RegimePost95Specified {
            get {
                return this.regimePost95FieldSpecified;
            }
            set {
                this.regimePost95FieldSpecified = value;
            }
        }
        
        /// <remarks/>
        public string TipoApprendistato {
            get {
                return this.tipoApprendistatoField;
            }
            set {
                this.tipoApprendistatoField = value;
            }
        }
        
        /// <remarks/>
        public decimal UnitaOperativa {
            get {
                return this.unitaOperativaField;
            }
            set {
                this.unitaOperativaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool UnitaOperativaSpecified {
            get {
                return this.unitaOperativaFieldSpecified;
            }
            set {
                this.unitaOperativaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OrarioContrattuale {
            get {
                return this.orarioContrattualeField;
            }
            set {
                this.orarioContrattualeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OrarioGiornMedioContrattuale {
            get {
                return this.orarioGiornMedioContrattualeField;
            }
            set {
                this.orarioGiornMedioContrattualeField = value;
            }
        }
        
        /// <remarks/>
        public string TipoApplCongedoParOre {
            get {
                return this.tipoApplCongedoParOreField;
            }
            set {
                this.tipoApplCongedoParOreField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string MonteOreGiornEquivalente {
            get {
                return this.monteOreGiornEquivalenteField;
            }
            set {
                this.monteOreGiornEquivalenteField = value;
            }
        }
        
        /// <remarks/>
        public TipoPaga TipoPaga {
            get {
                return this.tipoPagaField;
            }
            set {
                this.tipoPagaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool TipoPagaSpecified {
            get {
                return this.tipoPagaFieldSpecified;
            }
            set {
                this.tipoPagaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string DivisoreOrarioContr {
            get {
                return this.divisoreOrarioContrField;
            }
            set {
                this.divisoreOrarioContrField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PercPartTime {
            get {
                return this.percPartTimeField;
            }
            set {
                this.percPartTimeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string PercPartTimeMese {
            get {
                return this.percPartTimeMeseField;
            }
            set {
                this.percPartTimeMeseField = value;
            }
        }
        
        /// <remarks/>
        public int NumMensilita {
            get {
                return this.numMensilitaField;
            }
            set {
                this.numMensilitaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool NumMensilitaSpecified {
            get {
                return this.numMensilitaFieldSpecified;
            }
            set {
                this.numMensilitaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        public Assunzione Assunzione {
            get {
                return this.assunzioneField;
            }
            set {
                this.assunzioneField = value;
            }
        }
        
        /// <remarks/>
        public Cessazione Cessazione {
            get {
                return this.cessazioneField;
            }
            set {
                this.cessazioneField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("DatiRetributiviMesePrecedente")]
        public DatiRetributiviMesePrecedente[] DatiRetributiviMesePrecedente {
            get {
                return this.datiRetributiviMesePrecedenteField;
            }
            set {
                this.datiRetributiviMesePrecedenteField = value;
            }
        }
        
        /// <remarks/>
        public ANF ANF {
            get {
                return this.aNFField;
            }
            set {
                this.aNFField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="nonNegativeInteger")]
        public string TFR {
            get {
                return this.tFRField;
            }
            set {
                this.tFRField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="gYearMonth")]
        public string AnnoMeseMP {
            get {
                return this.annoMeseMPField;
            }
            set {
                this.annoMeseMPField = value;
            }
        }
    }
}
