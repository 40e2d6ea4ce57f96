namespace Edilizia.Model {
    using System.Xml.Serialization;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/cantiere")]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/cantiere", IsNullable=false)]
    public partial class CNCE_Cantiere {
        
        private string cA_NumeroProgrField;
        
        private string cA_CodCantiereCEField;
        
        private object cA_CodiceUnivocoCongruitaField;
        
        private string cA_DenominazioneField;
        
        private object cA_CantiereGenericoField;
        
        private string cA_ProtocolloSisma2016Field;
        
        private string cA_FlagCantiereSisma2016Field;
        
        private object cA_CAPField;
        
        private string cA_TipoViaField;
        
        private string cA_IndirizzoField;
        
        private string cA_NumeroCivicoField;
        
        private string cA_LocalitaField;
        
        private string cA_CodiceComuneField;
        
        private string cA_ComuneField;
        
        private string cA_ProvinciaField;
        
        private string cA_RetrImponibileINPSField;
        
        private string cA_RetrImponibileContrField;
        
        private string cA_SituazioneField;
        
        private string cA_GiornoSituazioneField;
        
        public string CA_NumeroProgr {
            get {
                return this.cA_NumeroProgrField;
            }
            set {
                this.cA_NumeroProgrField = value;
            }
        }
        
        public string CA_CodCantiereCE {
            get {
                return this.cA_CodCantiereCEField;
            }
            set {
                this.cA_CodCantiereCEField = value;
            }
        }
        
        public object CA_CodiceUnivocoCongruita {
            get {
                return this.cA_CodiceUnivocoCongruitaField;
            }
            set {
                this.cA_CodiceUnivocoCongruitaField = value;
            }
        }
        
        public string CA_Denominazione {
            get {
                return this.cA_DenominazioneField;
            }
            set {
                this.cA_DenominazioneField = value;
            }
        }
        
        public object CA_CantiereGenerico {
            get {
                return this.cA_CantiereGenericoField;
            }
            set {
                this.cA_CantiereGenericoField = value;
            }
        }
        
        public string CA_ProtocolloSisma2016 {
            get {
                return this.cA_ProtocolloSisma2016Field;
            }
            set {
                this.cA_ProtocolloSisma2016Field = value;
            }
        }
        
        public string CA_FlagCantiereSisma2016 {
            get {
                return this.cA_FlagCantiereSisma2016Field;
            }
            set {
                this.cA_FlagCantiereSisma2016Field = value;
            }
        }
        
        public object CA_CAP {
            get {
                return this.cA_CAPField;
            }
            set {
                this.cA_CAPField = value;
            }
        }
        
        public string CA_TipoVia {
            get {
                return this.cA_TipoViaField;
            }
            set {
                this.cA_TipoViaField = value;
            }
        }
        
        public string CA_Indirizzo {
            get {
                return this.cA_IndirizzoField;
            }
            set {
                this.cA_IndirizzoField = value;
            }
        }
        
        public string CA_NumeroCivico {
            get {
                return this.cA_NumeroCivicoField;
            }
            set {
                this.cA_NumeroCivicoField = value;
            }
        }
        
        public string CA_Localita {
            get {
                return this.cA_LocalitaField;
            }
            set {
                this.cA_LocalitaField = value;
            }
        }
        
        public string CA_CodiceComune {
            get {
                return this.cA_CodiceComuneField;
            }
            set {
                this.cA_CodiceComuneField = value;
            }
        }
        
        public string CA_Comune {
            get {
                return this.cA_ComuneField;
            }
            set {
                this.cA_ComuneField = value;
            }
        }
        
        public string CA_Provincia {
            get {
                return this.cA_ProvinciaField;
            }
            set {
                this.cA_ProvinciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string CA_RetrImponibileINPS {
            get {
                return this.cA_RetrImponibileINPSField;
            }
            set {
                this.cA_RetrImponibileINPSField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string CA_RetrImponibileContr {
            get {
                return this.cA_RetrImponibileContrField;
            }
            set {
                this.cA_RetrImponibileContrField = value;
            }
        }
        
        public string CA_Situazione {
            get {
                return this.cA_SituazioneField;
            }
            set {
                this.cA_SituazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
        public string CA_GiornoSituazione {
            get {
                return this.cA_GiornoSituazioneField;
            }
            set {
                this.cA_GiornoSituazioneField = value;
            }
        }
    }
}
