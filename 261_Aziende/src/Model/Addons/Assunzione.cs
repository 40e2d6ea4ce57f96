namespace Aziende.Model.Addons {
/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class Assunzione {
    
private string giornoAssunzioneField;

private string tipoAssunzioneField;

private string matricolaProvenienzaField;

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType="integer")]
public string GiornoAssunzione {
    get {
        return this.giornoAssunzioneField;
    }
    set {
        this.giornoAssunzioneField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
public string TipoAssunzione {
    get {
        return this.tipoAssunzioneField;
    }
    set {
        this.tipoAssunzioneField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(Form=System.Xml.Schema.XmlSchemaForm.Unqualified)]
public string MatricolaProvenienza {
    get {
        return this.matricolaProvenienzaField;
    }
    set {
        this.matricolaProvenienzaField = value;
    }
}
}
}
