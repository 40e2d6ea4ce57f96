using System.Xml.Serialization;


[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://servizi.lavoro.gov.it/unilav")]
public partial class DatoreDatiExtraCE {
    
    private System.DateTime dataScadenzaPSField;
    
    private string motivoPermessoField;
    
    private string tipoDocumentoField;
    
    private string numeroDocumentoField;
    
    private string questuraField;
    
    [System.Xml.Serialization.XmlAttributeAttribute(DataType="date")]
    public System.DateTime dataScadenzaPS {
        get {
            return this.dataScadenzaPSField;
        }
        set {
            this.dataScadenzaPSField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string motivoPermesso {
        get {
            return this.motivoPermessoField;
        }
        set {
            this.motivoPermessoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string tipoDocumento {
        get {
            return this.tipoDocumentoField;
        }
        set {
            this.tipoDocumentoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string numeroDocumento {
        get {
            return this.numeroDocumentoField;
        }
        set {
            this.numeroDocumentoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string questura {
        get {
            return this.questuraField;
        }
        set {
            this.questuraField = value;
        }
    }
}
