namespace Aziende.Model.Addons {
    using System.Xml.Serialization;
    using System;
    
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
    [System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
    public partial class D0_DenunciaIndividuale {
        
        private string cFLavoratoreField;
        
        private string cognomeField;
        
        private string nomeField;
        
        private D0_DenunciaIndividualeDatiPrevCompl datiPrevComplField;
        
        private D0_DenunciaIndividualeDatiSedeLavoro datiSedeLavoroField;
        
        private E0_PeriodoNelMese[] e0_PeriodoNelMeseField;
        
        private E1_FondoPensioneCompl[] e1_FondoPensioneComplField;
        
        private F1_Ammortamento[] f1_AmmortamentoField;
        
        private V1_PeriodoPrecedente[] v1_PeriodoPrecedenteField;
        
        private D0_DenunciaIndividualeElimina eliminaField;
        
        private bool eliminaFieldSpecified;
        
        public string CFLavoratore {
            get {
                return this.cFLavoratoreField;
            }
            set {
                this.cFLavoratoreField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string Cognome {
            get {
                return this.cognomeField;
            }
            set {
                this.cognomeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public string Nome {
            get {
                return this.nomeField;
            }
            set {
                this.nomeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public D0_DenunciaIndividualeDatiPrevCompl DatiPrevCompl {
            get {
                return this.datiPrevComplField;
            }
            set {
                this.datiPrevComplField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
        public D0_DenunciaIndividualeDatiSedeLavoro DatiSedeLavoro {
            get {
                return this.datiSedeLavoroField;
            }
            set {
                this.datiSedeLavoroField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("E0_PeriodoNelMese")]
        public E0_PeriodoNelMese[] E0_PeriodoNelMese {
            get {
                return this.e0_PeriodoNelMeseField;
            }
            set {
                this.e0_PeriodoNelMeseField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("E1_FondoPensioneCompl")]
        public E1_FondoPensioneCompl[] E1_FondoPensioneCompl {
            get {
                return this.e1_FondoPensioneComplField;
            }
            set {
                this.e1_FondoPensioneComplField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("F1_Ammortamento")]
        public F1_Ammortamento[] F1_Ammortamento {
            get {
                return this.f1_AmmortamentoField;
            }
            set {
                this.f1_AmmortamentoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute("V1_PeriodoPrecedente")]
        public V1_PeriodoPrecedente[] V1_PeriodoPrecedente {
            get {
                return this.v1_PeriodoPrecedenteField;
            }
            set {
                this.v1_PeriodoPrecedenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlAttributeAttribute()]
        public D0_DenunciaIndividualeElimina Elimina {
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
