namespace Aziende.Model.Addons {
/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class Azienda {
    
private string annoMeseDenunciaField;

private string cFAziendaField;

private string ragSocAziendaField;

private PosContributiva[] posContributivaField;

private ListaCollaboratori listaCollaboratoriField;

private ListaPosPA listaPosPAField;

private PosSportSpet[] posSportSpetField;

private PosAgri[] posAgriField;

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute(DataType="gYearMonth")]
public string AnnoMeseDenuncia {
    get {
        return this.annoMeseDenunciaField;
    }
    set {
        this.annoMeseDenunciaField = value;
    }
}

/// <remarks/>
public string CFAzienda {
    get {
        return this.cFAziendaField;
    }
    set {
        this.cFAziendaField = value;
    }
}

/// <remarks/>
public string RagSocAzienda {
    get {
        return this.ragSocAziendaField;
    }
    set {
        this.ragSocAziendaField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("PosContributiva")]
public PosContributiva[] PosContributiva {
    get {
        return this.posContributivaField;
    }
    set {
        this.posContributivaField = value;
    }
}

/// <remarks/>
public ListaCollaboratori ListaCollaboratori {
    get {
        return this.listaCollaboratoriField;
    }
    set {
        this.listaCollaboratoriField = value;
    }
}

/// <remarks/>
public ListaPosPA ListaPosPA {
    get {
        return this.listaPosPAField;
    }
    set {
        this.listaPosPAField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("PosSportSpet")]
public PosSportSpet[] PosSportSpet {
    get {
        return this.posSportSpetField;
    }
    set {
        this.posSportSpetField = value;
    }
}

/// <remarks/>
[System.Xml.Serialization.XmlElementAttribute("PosAgri")]
public PosAgri[] PosAgri {
    get {
        return this.posAgriField;
    }
    set {
        this.posAgriField = value;
    }
}
}
}
