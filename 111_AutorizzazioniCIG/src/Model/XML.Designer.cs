namespace AutorizzazioniCIG.Model {

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://spcoop.inps.it/schemaBeneficiari/elencoBeneficiariCIF.xsd")]
    [System.Xml.Serialization.XmlRootAttribute("elencoBeneficiari", Namespace="http://spcoop.inps.it/schemaBeneficiari/elencoBeneficiariCIF.xsd", IsNullable=false)]
    public class TipoElencoBeneficiari {
        
        private TipoAnagraficaBeneficiario[] anagraficaBeneficiarioField;

        [System.Xml.Serialization.XmlElementAttribute("anagraficaBeneficiario")]
        public TipoAnagraficaBeneficiario[] anagraficaBeneficiario {
            get {
                return this.anagraficaBeneficiarioField;
            }
            set {
                this.anagraficaBeneficiarioField = value;
            }
        }
    }

    [System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://spcoop.inps.it/schemaBeneficiari/elencoBeneficiariCIF.xsd")]
    public class TipoAnagraficaBeneficiario {
        
        private string codiceFiscaleField;
        
        private string ibanField;
        
        private string oreAnticipoField;


        public string codiceFiscale {
            get {
                return this.codiceFiscaleField;
            }
            set {
                this.codiceFiscaleField = value;
            }
        }
        
        public string iban {
            get {
                return this.ibanField;
            }
            set {
                this.ibanField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType = "integer")]
        public string oreAnticipo {
            get {
                return this.oreAnticipoField;
            }
            set {
                this.oreAnticipoField = value;
            }
        }
    }
}
