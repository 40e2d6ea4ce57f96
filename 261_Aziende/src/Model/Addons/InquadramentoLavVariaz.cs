namespace Aziende.Model.Addons {
/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class InquadramentoLavVariaz {
    
private string qualifica1Field;

private string qualifica2Field;

private string qualifica3Field;

private string tipoContribuzioneField;

/// <remarks/>
public string Qualifica1 {
    get {
        return this.qualifica1Field;
    }
    set {
        this.qualifica1Field = value;
    }
}

/// <remarks/>
public string Qualifica2 {
    get {
        return this.qualifica2Field;
    }
    set {
        this.qualifica2Field = value;
    }
}

/// <remarks/>
public string Qualifica3 {
    get {
        return this.qualifica3Field;
    }
    set {
        this.qualifica3Field = value;
    }
}

/// <remarks/>
public string TipoContribuzione {
    get {
        return this.tipoContribuzioneField;
    }
    set {
        this.tipoContribuzioneField = value;
    }
}
}
}
