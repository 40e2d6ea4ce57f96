namespace Aziende.Model.Addons {
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class DatiRetributiviMesePrecedente {
        
        private string tipoLavoratoreField;
        
        private string retribTeoricaField;
        
        private string oreLavorabiliField;
        
        private Settimana[] settimanaField;
        
        private Giorno[] giornoField;
        
        private DifferenzeAccredito[] differenzeAccreditoField;
        
        private string giorniRetribuitiField;
        
        private string itemField;
        
        private ItemChoiceType4 itemElementNameField;
        
        private EventoCIG[] gestioneEventiCIGField;
        
        private DatiParticolariMesePrecedente datiParticolariMesePrecedenteField;
        
        /// <remarks/>
        public string TipoLavoratore {
            get {
                return this.tipoLavoratoreField;
            }
            set {
                this.tipoLavoratoreField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="nonNegativeInteger")]
        public string RetribTeorica {
            get {
                return this.retribTeoricaField;
            }
            set {
                this.retribTeoricaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string OreLavorabili {
            get {
                return this.oreLavorabiliField;
            }
            set {
                this.oreLavorabiliField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("Settimana")]
        public Settimana[] Settimana {
            get {
                return this.settimanaField;
            }
            set {
                this.settimanaField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("Giorno")]
        public Giorno[] Giorno {
            get {
                return this.giornoField;
            }
            set {
                this.giornoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("DifferenzeAccredito")]
        public DifferenzeAccredito[] DifferenzeAccredito {
            get {
                return this.differenzeAccreditoField;
            }
            set {
                this.differenzeAccreditoField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string GiorniRetribuiti {
            get {
                return this.giorniRetribuitiField;
            }
            set {
                this.giorniRetribuitiField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("GiorniUtili", typeof(string), Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        [System.Xml.Serialization.XmlElementAttribute("SettimaneUtili", typeof(string), DataType="integer")]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")]
        public string Item {
            get {
                return this.itemField;
            }
            set {
                this.itemField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemChoiceType4 ItemElementName {
            get {
                return this.itemElementNameField;
            }
            set {
                this.itemElementNameField = value;
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlArrayItemAttribute("EventoCIG", IsNullable=false)]
        public EventoCIG[] GestioneEventiCIG {
            get {
                return this.gestioneEventiCIGField;
            }
            set {
                this.gestioneEventiCIGField = value;
            }
        }
        
        /// <remarks/>
        public DatiParticolariMesePrecedente DatiParticolariMesePrecedente {
            get {
                return this.datiParticolariMesePrecedenteField;
            }
            set {
                this.datiParticolariMesePrecedenteField = value;
            }
        }
    }
}
