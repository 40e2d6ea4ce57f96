namespace Aziende.Model.Addons {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class DatiParticolariMesePrecedente {
        
        private PreavvisoMesePrecedente[] preavvisoMesePrecedenteField;
        
        private TipoLavSportSpet tipoLavSportSpetField;
        
        private Bonus284 bonus284Field;
        
        private DatiParticolariMesePrecedenteFondiSpeciali fondiSpecialiField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("PreavvisoMesePrecedente")]
        public PreavvisoMesePrecedente[] PreavvisoMesePrecedente {
            get {
                return this.preavvisoMesePrecedenteField;
            }
            set {
                this.preavvisoMesePrecedenteField = value;
            }
        }
        
        /// <remarks/>
        public TipoLavSportSpet TipoLavSportSpet {
            get {
                return this.tipoLavSportSpetField;
            }
            set {
                this.tipoLavSportSpetField = value;
            }
        }
        
        /// <remarks/>
        public Bonus284 Bonus284 {
            get {
                return this.bonus284Field;
            }
            set {
                this.bonus284Field = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatiParticolariMesePrecedenteFondiSpeciali FondiSpeciali {
            get {
                return this.fondiSpecialiField;
            }
            set {
                this.fondiSpecialiField = value;
            }
        }
    }
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    public partial class DatiParticolariMesePrecedenteFondiSpeciali {
        
        private PrevMarinara prevMarinaraField;
        
        private FondiAnte95 fondiAnte95Field;
        
        private Dazieri dazieriField;
        
        private GAS gASField;
        
        private Esattoriali esattorialiField;
        
        private Portuali portualiField;
        
        private FondoFS fondoFSField;
        
        private ExIPOST exIPOSTField;
        
        /// <remarks/>
        public PrevMarinara PrevMarinara {
            get {
                return this.prevMarinaraField;
            }
            set {
                this.prevMarinaraField = value;
            }
        }
        
        /// <remarks/>
        public FondiAnte95 FondiAnte95 {
            get {
                return this.fondiAnte95Field;
            }
            set {
                this.fondiAnte95Field = value;
            }
        }
        
        /// <remarks/>
        public Dazieri Dazieri {
            get {
                return this.dazieriField;
            }
            set {
                this.dazieriField = value;
            }
        }
        
        /// <remarks/>
        public GAS GAS {
            get {
                return this.gASField;
            }
            set {
                this.gASField = value;
            }
        }
        
        /// <remarks/>
        public Esattoriali Esattoriali {
            get {
                return this.esattorialiField;
            }
            set {
                this.esattorialiField = value;
            }
        }
        
        /// <remarks/>
        public Portuali Portuali {
            get {
                return this.portualiField;
            }
            set {
                this.portualiField = value;
            }
        }
        
        /// <remarks/>
        public FondoFS FondoFS {
            get {
                return this.fondoFSField;
            }
            set {
                this.fondoFSField = value;
            }
        }
        
        /// <remarks/>
        public ExIPOST ExIPOST {
            get {
                return this.exIPOSTField;
            }
            set {
                this.exIPOSTField = value;
            }
        }
    }
}
