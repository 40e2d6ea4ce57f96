namespace Aziende.Model.Addons {
/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class PosContributiva {
    
private string matricolaField;

private DenunciaIndividuale[] denunciaIndividualeField;

private DenunciaAziendale denunciaAziendaleField;

private string composizioneField;

/// <remarks/>
public string Matricola {
    get {
        return this.matricolaField;
    }
    set {
        this.matricolaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("DenunciaIndividuale")]
public DenunciaIndividuale[] DenunciaIndividuale {
    get {
        return this.denunciaIndividualeField;
    }
    set {
        this.denunciaIndividualeField = value;
    }
}

/// <remarks/>
public DenunciaAziendale DenunciaAziendale {
    get {
        return this.denunciaAziendaleField;
    }
    set {
        this.denunciaAziendaleField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlAttributeAttribute()]
public string Composizione {
    get {
        return this.composizioneField;
    }
    set {
        this.composizioneField = value;
    }
}
}
}
