namespace Aziende.Model.Addons {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class DenunciaAziendale {
        
        private System.DateTime dataEsecutivitaField;
        
        private bool dataEsecutivitaFieldSpecified;
        
        private DenunciaAziendaleTrattQuotaLav trattQuotaLavField;
        
        private string numLavoratoriField;
        
        private InfoStat[] infoStatField;
        
        private string forzaAziendaleField;
        
        private FondoInterprof fondoInterprofField;
        
        private ContribAssistContrattuale[] contribAssistContrattualeField;
        
        private CIGAutorizzata[] conguagliCIGField;
        
        private ASOCredApprovata[] conguagliASOCredField;
        
        private AziendaTFR aziendaTFRField;
        
        private PrestazBancari prestazBancariField;
        
        private AltrePartiteADebito[] altrePartiteADebitoField;
        
        private RecuperoPrestFondiSol[] recuperoPrestFondiSolField;
        
        private AltrePartiteACredito[] altrePartiteACreditoField;
        
        private ContrattoRS[] rappresentanzaSindacaleField;
        
        private DatiQuadraturaRetrContr datiQuadraturaRetrContrField;
        
        private DenunciaAziendaleElimina eliminaField;
        
        private bool eliminaFieldSpecified;
        
        private string tipoRegolarizzField;
        
        private string codEnteRedattoreField;
        
        private string identAttoField;
        
        private System.DateTime dataAttoField;
        
        private bool dataAttoFieldSpecified;
        
        private string identInvioAttoINPSField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime DataEsecutivita {
            get {
                return this.dataEsecutivitaField;
            }
            set {
                this.dataEsecutivitaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataEsecutivitaSpecified {
            get {
                return this.dataEsecutivitaFieldSpecified;
            }
            set {
                this.dataEsecutivitaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DenunciaAziendaleTrattQuotaLav TrattQuotaLav {
            get {
                return this.trattQuotaLavField;
            }
            set {
                this.trattQuotaLavField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string NumLavoratori {
            get {
                return this.numLavoratoriField;
            }
            set {
                this.numLavoratoriField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("InfoStat")]
        public InfoStat[] InfoStat {
            get {
                return this.infoStatField;
            }
            set {
                this.infoStatField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string ForzaAziendale {
            get {
                return this.forzaAziendaleField;
            }
            set {
                this.forzaAziendaleField = value;
            }
        }
        
        /// <remarks/>
        public FondoInterprof FondoInterprof {
            get {
                return this.fondoInterprofField;
            }
            set {
                this.fondoInterprofField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("ContribAssistContrattuale")]
        public ContribAssistContrattuale[] ContribAssistContrattuale {
            get {
                return this.contribAssistContrattualeField;
            }
            set {
                this.contribAssistContrattualeField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlArrayItemAttribute("CIGAutorizzata", IsNullable=false)]
        public CIGAutorizzata[] ConguagliCIG {
            get {
                return this.conguagliCIGField;
            }
            set {
                this.conguagliCIGField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlArrayItemAttribute("ASOCredApprovata", IsNullable=false)]
        public ASOCredApprovata[] ConguagliASOCred {
            get {
                return this.conguagliASOCredField;
            }
            set {
                this.conguagliASOCredField = value;
            }
        }
        
        /// <remarks/>
        public AziendaTFR AziendaTFR {
            get {
                return this.aziendaTFRField;
            }
            set {
                this.aziendaTFRField = value;
            }
        }
        
        /// <remarks/>
        public PrestazBancari PrestazBancari {
            get {
                return this.prestazBancariField;
            }
            set {
                this.prestazBancariField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("AltrePartiteADebito")]
        public AltrePartiteADebito[] AltrePartiteADebito {
            get {
                return this.altrePartiteADebitoField;
            }
            set {
                this.altrePartiteADebitoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("RecuperoPrestFondiSol")]
        public RecuperoPrestFondiSol[] RecuperoPrestFondiSol {
            get {
                return this.recuperoPrestFondiSolField;
            }
            set {
                this.recuperoPrestFondiSolField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("AltrePartiteACredito")]
        public AltrePartiteACredito[] AltrePartiteACredito {
            get {
                return this.altrePartiteACreditoField;
            }
            set {
                this.altrePartiteACreditoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlArrayItemAttribute("ContrattoRS", IsNullable=false)]
        public ContrattoRS[] RappresentanzaSindacale {
            get {
                return this.rappresentanzaSindacaleField;
            }
            set {
                this.rappresentanzaSindacaleField = value;
            }
        }
        
        /// <remarks/>
        public DatiQuadraturaRetrContr DatiQuadraturaRetrContr {
            get {
                return this.datiQuadraturaRetrContrField;
            }
            set {
                this.datiQuadraturaRetrContrField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public DenunciaAziendaleElimina Elimina {
            get {
                return this.eliminaField;
            }
            set {
                this.eliminaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool EliminaSpecified {
            get {
                return this.eliminaFieldSpecified;
            }
            set {
                this.eliminaFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string TipoRegolarizz {
            get {
                return this.tipoRegolarizzField;
            }
            set {
                this.tipoRegolarizzField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string CodEnteRedattore {
            get {
                return this.codEnteRedattoreField;
            }
            set {
                this.codEnteRedattoreField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string IdentAtto {
            get {
                return this.identAttoField;
            }
            set {
                this.identAttoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
        public System.DateTime DataAtto {
            get {
                return this.dataAttoField;
            }
            set {
                this.dataAttoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataAttoSpecified {
            get {
                return this.dataAttoFieldSpecified;
            }
            set {
                this.dataAttoFieldSpecified = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public string IdentInvioAttoINPS {
            get {
                return this.identInvioAttoINPSField;
            }
            set {
                this.identInvioAttoINPSField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class InfoStat {
        
        private string infoStatTipoField;
        
        private string infoStatNumField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string InfoStatTipo {
            get {
                return this.infoStatTipoField;
            }
            set {
                this.infoStatTipoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string InfoStatNum {
            get {
                return this.infoStatNumField;
            }
            set {
                this.infoStatNumField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class FondoInterprof {
        
        private Adesione[] adesioneField;
        
        private string[] revocaField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("Adesione")]
        public Adesione[] Adesione {
            get {
                return this.adesioneField;
            }
            set {
                this.adesioneField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("Revoca", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string[] Revoca {
            get {
                return this.revocaField;
            }
            set {
                this.revocaField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class Adesione {
        
        private string codFondoField;
        
        private string numDipField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodFondo {
            get {
                return this.codFondoField;
            }
            set {
                this.codFondoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string NumDip {
            get {
                return this.numDipField;
            }
            set {
                this.numDipField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class ContribAssistContrattuale {
        
        private string codAssociazioneField;
        
        private string importoContributoField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodAssociazione {
            get {
                return this.codAssociazioneField;
            }
            set {
                this.codAssociazioneField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ImportoContributo {
            get {
                return this.importoContributoField;
            }
            set {
                this.importoContributoField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class CIGAutorizzata {
        
        private string numAutorizzazioneField;
        
        private object itemField;
        
        /// <remarks/>
        public string NumAutorizzazione {
            get {
                return this.numAutorizzazioneField;
            }
            set {
                this.numAutorizzazioneField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("CIGOrd", typeof(CIGOrd))]
        [System.Xml.Serialization.XmlElementAttribute("CIGStraord", typeof(CIGStraord))]
        [System.Xml.Serialization.XmlElementAttribute("CIGinDeroga", typeof(CIGinDeroga))]
        [System.Xml.Serialization.XmlElementAttribute("FondoSol", typeof(FondoSol))]
        public object Item {
            get {
                return this.itemField;
            }
            set {
                this.itemField = value;
            }
        }
    }

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class CIGOrd {
        
        private CongCIGOADebito[] congCIGOADebitoField;
        
        private CongCIGOACredito congCIGOACreditoField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("CongCIGOADebito")]
        public CongCIGOADebito[] CongCIGOADebito {
            get {
                return this.congCIGOADebitoField;
            }
            set {
                this.congCIGOADebitoField = value;
            }
        }
        
        /// <remarks/>
        public CongCIGOACredito CongCIGOACredito {
            get {
                return this.congCIGOACreditoField;
            }
            set {
                this.congCIGOACreditoField = value;
            }
        }
    }
}
