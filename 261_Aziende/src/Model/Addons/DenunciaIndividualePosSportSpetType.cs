namespace Aziende.Model.Addons {
    using System.Xml.Serialization;


    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class DenunciaIndividualePosSportSpetType {

        private string codiceFiscaleLavoratoreField;

        private string cognomeField;

        private string nomeField;

        private string provinciaLuogoLavoroField;

        private string itemField;

        private ItemChoiceType7 itemElementNameField;

        private DatiRetribuzioneType[] datiRetribuzioneField;

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodiceFiscaleLavoratore {
            get {
                return this.codiceFiscaleLavoratoreField;
            }
            set {
                this.codiceFiscaleLavoratoreField = value;
            }
        }

        /// <remarks/>
        public string Cognome {
            get {
                return this.cognomeField;
            }
            set {
                this.cognomeField = value;
            }
        }

        /// <remarks/>
        public string Nome {
            get {
                return this.nomeField;
            }
            set {
                this.nomeField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string ProvinciaLuogoLavoro {
            get {
                return this.provinciaLuogoLavoroField;
            }
            set {
                this.provinciaLuogoLavoroField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("GiorniFascia", typeof(string), Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        [System.Xml.Serialization.XmlElementAttribute("RetribuzionePrecedente", typeof(string), Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="nonNegativeInteger")]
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
        public ItemChoiceType7 ItemElementName {
            get {
                return this.itemElementNameField;
            }
            set {
                this.itemElementNameField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("DatiRetribuzione", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public DatiRetribuzioneType[] DatiRetribuzione {
            get {
                return this.datiRetribuzioneField;
            }
            set {
                this.datiRetribuzioneField = value;
            }
        }
    }
}
