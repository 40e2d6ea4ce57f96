namespace Aziende.Model.Addons {
/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class Cessazione {
    
private string giornoCessazioneField;

private string tipoCessazioneField;

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
public string GiornoCessazione {
    get {
        return this.giornoCessazioneField;
    }
    set {
        this.giornoCessazioneField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
public string TipoCessazione {
    get {
        return this.tipoCessazioneField;
    }
    set {
        this.tipoCessazioneField = value;
    }
}
}
}
