namespace Aziende.Model.Addons {
    using System.Xml.Serialization;


    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public class DatiRetribuzioneType {

        private PeriodoType[] periodoField;

        private string numeroGiorniLavoratiField;

        private string codiceQualificaField;

        private string tipoRapportoField;

        private string codiceRetribuzioneField;

        private string importoRetribuzioneField;

        private string codiceAliquotaField;

        private AgevolazioneType agevolazioneField;

        private ContributoType contributoField;

        private string trattenutePensioniField;

        private string itemField;

        private ItemChoiceType8 itemElementNameField;

        private string codiceBranoField;

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("Periodo", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public PeriodoType[] Periodo {
            get {
                return this.periodoField;
            }
            set {
                this.periodoField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="nonNegativeInteger")]
        public string NumeroGiorniLavorati {
            get {
                return this.numeroGiorniLavoratiField;
            }
            set {
                this.numeroGiorniLavoratiField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodiceQualifica {
            get {
                return this.codiceQualificaField;
            }
            set {
                this.codiceQualificaField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string TipoRapporto {
            get {
                return this.tipoRapportoField;
            }
            set {
                this.tipoRapportoField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodiceRetribuzione {
            get {
                return this.codiceRetribuzioneField;
            }
            set {
                this.codiceRetribuzioneField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="nonNegativeInteger")]
        public string ImportoRetribuzione {
            get {
                return this.importoRetribuzioneField;
            }
            set {
                this.importoRetribuzioneField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodiceAliquota {
            get {
                return this.codiceAliquotaField;
            }
            set {
                this.codiceAliquotaField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public AgevolazioneType Agevolazione {
            get {
                return this.agevolazioneField;
            }
            set {
                this.agevolazioneField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public ContributoType Contributo {
            get {
                return this.contributoField;
            }
            set {
                this.contributoField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="nonNegativeInteger")]
        public string TrattenutePensioni {
            get {
                return this.trattenutePensioniField;
            }
            set {
                this.trattenutePensioniField = value;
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
        public ItemChoiceType8 ItemElementName {
            get {
                return this.itemElementNameField;
            }
            set {
                this.itemElementNameField = value;
            }
        }

        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodiceBrano {
            get {
                return this.codiceBranoField;
            }
            set {
                this.codiceBranoField = value;
            }
        }
    }
}
