namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class Collaboratore {
        
        private string cFCollaboratoreField;
        
        private string cognomeField;
        
        private string nomeField;
        
        private string codiceComuneField;
        
        private string tipoRapportoField;
        
        private string codiceAttivitaField;
        
        private string imponibileField;
        
        private string aliquotaField;
        
        private string altraAssField;
        
        private System.DateTime dalField;
        
        private bool dalFieldSpecified;
        
        private System.DateTime alField;
        
        private bool alFieldSpecified;
        
        private CollaboratoreAgevolazione[] agevolazioneField;
        
        private string codCalamitaField;
        
        private CodCertificazione codCertificazioneField;
        
        private bool codCertificazioneFieldSpecified;
        
        private CollaboratoreElimina eliminaField;
        
        private bool eliminaFieldSpecified;
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CFCollaboratore {
            get {
                return this.cFCollaboratoreField;
            }
            set {
                this.cFCollaboratoreField = value;
            }
        }
        
        public string Cognome {
            get {
                return this.cognomeField;
            }
            set {
                this.cognomeField = value;
            }
        }
        
        public string Nome {
            get {
                return this.nomeField;
            }
            set {
                this.nomeField = value;
            }
        }
        
        public string CodiceComune {
            get {
                return this.codiceComuneField;
            }
            set {
                this.codiceComuneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string TipoRapporto {
            get {
                return this.tipoRapportoField;
            }
            set {
                this.tipoRapportoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string CodiceAttivita {
            get {
                return this.codiceAttivitaField;
            }
            set {
                this.codiceAttivitaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="nonNegativeInteger")]
        public string Imponibile {
            get {
                return this.imponibileField;
            }
            set {
                this.imponibileField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
        public string Aliquota {
            get {
                return this.aliquotaField;
            }
            set {
                this.aliquotaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string AltraAss {
            get {
                return this.altraAssField;
            }
            set {
                this.altraAssField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime Dal {
            get {
                return this.dalField;
            }
            set {
                this.dalField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DalSpecified {
            get {
                return this.dalFieldSpecified;
            }
            set {
                this.dalFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="date")]
        public System.DateTime Al {
            get {
                return this.alField;
            }
            set {
                this.alField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool AlSpecified {
            get {
                return this.alFieldSpecified;
            }
            set {
                this.alFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("Agevolazione", Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public CollaboratoreAgevolazione[] Agevolazione {
            get {
                return this.agevolazioneField;
            }
            set {
                this.agevolazioneField = value;
            }
        }
        
        public string CodCalamita {
            get {
                return this.codCalamitaField;
            }
            set {
                this.codCalamitaField = value;
            }
        }
        
        public CodCertificazione CodCertificazione {
            get {
                return this.codCertificazioneField;
            }
            set {
                this.codCertificazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool CodCertificazioneSpecified {
            get {
                return this.codCertificazioneFieldSpecified;
            }
            set {
                this.codCertificazioneFieldSpecified = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public CollaboratoreElimina Elimina {
            get {
                return this.eliminaField;
            }
            set {
                this.eliminaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool EliminaSpecified {
            get {
                return this.eliminaFieldSpecified;
            }
            set {
                this.eliminaFieldSpecified = value;
            }
        }
    }
}
