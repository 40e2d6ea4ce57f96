using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Xml.Serialization;
using Intestazione_IVP_TypeCodiceFornitura = IvaPeriodica.Model.Intestazione_IVP_TypeCodiceFornitura;

namespace IvaPeriodica
{

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2046.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlIncludeAttribute(typeof(Comunicazione_IVP_Type))]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:common")]
public partial class Documento_Type {
    
    private string identificativoField;
    
    /// <remarks/>
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string identificativo {
        get {
            return this.identificativoField;
        }
        set {
            this.identificativoField = value;
        }
    }
}

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2046.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
[System.Xml.Serialization.XmlRootAttribute("Comunicazione", Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp", IsNullable=false)]
public partial class Comunicazione_IVP_Type : Documento_Type {
    
    private Frontespizio_IVP_Type frontespizioField;
    
    private System.Collections.Generic.List<DatiContabili_IVP_TypeModulo> datiContabiliField;
    
    public Comunicazione_IVP_Type() {
        this.datiContabiliField = new System.Collections.Generic.List<DatiContabili_IVP_TypeModulo>();
        this.frontespizioField = new Frontespizio_IVP_Type();
    }
    
    /// <remarks/>
    public Frontespizio_IVP_Type Frontespizio {
        get {
            return this.frontespizioField;
        }
        set {
            this.frontespizioField = value;
        }
    }
    
    /// <remarks/>
    [System.Xml.Serialization.XmlArrayItemAttribute("Modulo", IsNullable=false)]
    public System.Collections.Generic.List<DatiContabili_IVP_TypeModulo> DatiContabili {
        get {
            return this.datiContabiliField;
        }
        set {
            this.datiContabiliField = value;
        }
    }
}

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2046.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
public partial class Frontespizio_IVP_Type {
    
    private string codiceFiscaleField;
    
    private string annoImpostaField;
    
    private string partitaIVAField;
    
    private string pIVAControllanteField;
    
    private string ultimoMeseField;
    
    private sbyte liquidazioneGruppoField;
    
    private string cFDichiaranteField;
    
    private string codiceCaricaDichiaranteField;
    
    private string codiceFiscaleSocietaField;
    
    private sbyte firmaDichiarazioneField;
    
    private string cFIntermediarioField;
    
    private string impegnoPresentazioneField;
    
    private string dataImpegnoField;
    
    private sbyte firmaIntermediarioField;
    
    private sbyte flagConfermaField;
    
    private string identificativoProdSoftwareField;
    
    /// <remarks/>
    public string CodiceFiscale {
        get {
            return this.codiceFiscaleField;
        }
        set {
            this.codiceFiscaleField = value;
        }
    }
    
    /// <remarks/>
    public string AnnoImposta {
        get {
            return this.annoImpostaField;
        }
        set {
            this.annoImpostaField = value;
        }
    }
    
    /// <remarks/>
    public string PartitaIVA {
        get {
            return this.partitaIVAField;
        }
        set {
            this.partitaIVAField = value;
        }
    }
    
    /// <remarks/>
    public string PIVAControllante {
        get {
            return this.pIVAControllanteField;
        }
        set {
            this.pIVAControllanteField = value;
        }
    }
    
    /// <remarks/>
    public string UltimoMese {
        get {
            return this.ultimoMeseField;
        }
        set {
            this.ultimoMeseField = value;
        }
    }
    
    /// <remarks/>
    public sbyte LiquidazioneGruppo {
        get {
            return this.liquidazioneGruppoField;
        }
        set {
            this.liquidazioneGruppoField = value;
        }
    }
    
    /// <remarks/>
    public string CFDichiarante {
        get {
            return this.cFDichiaranteField;
        }
        set {
            this.cFDichiaranteField = value;
        }
    }
    
    /// <remarks/>
    public string CodiceCaricaDichiarante {
        get {
            return this.codiceCaricaDichiaranteField;
        }
        set {
            this.codiceCaricaDichiaranteField = value;
        }
    }
    
    /// <remarks/>
    public string CodiceFiscaleSocieta {
        get {
            return this.codiceFiscaleSocietaField;
        }
        set {
            this.codiceFiscaleSocietaField = value;
        }
    }
    
    /// <remarks/>
    public sbyte FirmaDichiarazione {
        get {
            return this.firmaDichiarazioneField;
        }
        set {
            this.firmaDichiarazioneField = value;
        }
    }
    
    /// <remarks/>
    public string CFIntermediario {
        get {
            return this.cFIntermediarioField;
        }
        set {
            this.cFIntermediarioField = value;
        }
    }
    
    /// <remarks/>
    public string ImpegnoPresentazione {
        get {
            return this.impegnoPresentazioneField;
        }
        set {
            this.impegnoPresentazioneField = value;
        }
    }
    
    /// <remarks/>
    public string DataImpegno {
        get {
            return this.dataImpegnoField;
        }
        set {
            this.dataImpegnoField = value;
        }
    }
    
    /// <remarks/>
    public sbyte FirmaIntermediario {
        get {
            return this.firmaIntermediarioField;
        }
        set {
            this.firmaIntermediarioField = value;
        }
    }
    
    /// <remarks/>
    public sbyte FlagConferma {
        get {
            return this.flagConfermaField;
        }
        set {
            this.flagConfermaField = value;
        }
    }
    
    /// <remarks/>
    public string IdentificativoProdSoftware {
        get {
            return this.identificativoProdSoftwareField;
        }
        set {
            this.identificativoProdSoftwareField = value;
        }
    }
}

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2046.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
public partial class DatiContabili_IVP_TypeModulo {
    
    private string meseField;
    
    private string trimestreField;
    
    private string subfornituraField;
    
    private string eventiEccezionaliField;
    
    private string totaleOperazioniAttiveField;
    
    private string totaleOperazioniPassiveField;
    
    private string ivaEsigibileField;
    
    private string ivaDetrattaField;
    
    private string ivaDovutaField;
    
    private string ivaCreditoField;
    
    private string debitoPrecedenteField;
    
    private string creditoPeriodoPrecedenteField;
    
    private string creditoAnnoPrecedenteField;
    
    private string versamentiAutoUEField;
    
    private string creditiImpostaField;
    
    private string interessiDovutiField;
    
    private string accontoField;
    
    private string importoDaVersareField;
    
    private string importoACreditoField;
    
    /// <remarks/>
    public string Mese {
        get {
            return this.meseField;
        }
        set {
            this.meseField = value;
        }
    }
    
    /// <remarks/>
    public string Trimestre {
        get {
            return this.trimestreField;
        }
        set {
            this.trimestreField = value;
        }
    }
    
    /// <remarks/>
    public string Subfornitura {
        get {
            return this.subfornituraField;
        }
        set {
            this.subfornituraField = value;
        }
    }
    
    /// <remarks/>
    public string EventiEccezionali {
        get {
            return this.eventiEccezionaliField;
        }
        set {
            this.eventiEccezionaliField = value;
        }
    }
    
    /// <remarks/>
    public string TotaleOperazioniAttive {
        get {
            return this.totaleOperazioniAttiveField;
        }
        set {
            this.totaleOperazioniAttiveField = value;
        }
    }
    
    /// <remarks/>
    public string TotaleOperazioniPassive {
        get {
            return this.totaleOperazioniPassiveField;
        }
        set {
            this.totaleOperazioniPassiveField = value;
        }
    }
    
    /// <remarks/>
    public string IvaEsigibile {
        get {
            return this.ivaEsigibileField;
        }
        set {
            this.ivaEsigibileField = value;
        }
    }
    
    /// <remarks/>
    public string IvaDetratta {
        get {
            return this.ivaDetrattaField;
        }
        set {
            this.ivaDetrattaField = value;
        }
    }
    
    /// <remarks/>
    public string IvaDovuta {
        get {
            return this.ivaDovutaField;
        }
        set {
            this.ivaDovutaField = value;
        }
    }
    
    /// <remarks/>
    public string IvaCredito {
        get {
            return this.ivaCreditoField;
        }
        set {
            this.ivaCreditoField = value;
        }
    }
    
    /// <remarks/>
    public string DebitoPrecedente {
        get {
            return this.debitoPrecedenteField;
        }
        set {
            this.debitoPrecedenteField = value;
        }
    }
    
    /// <remarks/>
    public string CreditoPeriodoPrecedente {
        get {
            return this.creditoPeriodoPrecedenteField;
        }
        set {
            this.creditoPeriodoPrecedenteField = value;
        }
    }
    
    /// <remarks/>
    public string CreditoAnnoPrecedente {
        get {
            return this.creditoAnnoPrecedenteField;
        }
        set {
            this.creditoAnnoPrecedenteField = value;
        }
    }
    
    /// <remarks/>
    public string VersamentiAutoUE {
        get {
            return this.versamentiAutoUEField;
        }
        set {
            this.versamentiAutoUEField = value;
        }
    }
    
    /// <remarks/>
    public string CreditiImposta {
        get {
            return this.creditiImpostaField;
        }
        set {
            this.creditiImpostaField = value;
        }
    }
    
    /// <remarks/>
    public string InteressiDovuti {
        get {
            return this.interessiDovutiField;
        }
        set {
            this.interessiDovutiField = value;
        }
    }
    
    /// <remarks/>
    public string Acconto {
        get {
            return this.accontoField;
        }
        set {
            this.accontoField = value;
        }
    }
    
    /// <remarks/>
    public string ImportoDaVersare {
        get {
            return this.importoDaVersareField;
        }
        set {
            this.importoDaVersareField = value;
        }
    }
    
    /// <remarks/>
    public string ImportoACredito {
        get {
            return this.importoACreditoField;
        }
        set {
            this.importoACreditoField = value;
        }
    }
}

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2046.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
public partial class Intestazione_IVP_Type {
    
    private Intestazione_IVP_TypeCodiceFornitura codiceFornituraField;
    
    private string codiceFiscaleDichiaranteField;
    
    private string codiceCaricaField;
    
    private string idSistemaField;
    
    /// <remarks/>
    public Intestazione_IVP_TypeCodiceFornitura CodiceFornitura {
        get {
            return this.codiceFornituraField;
        }
        set {
            this.codiceFornituraField = value;
        }
    }
    
    /// <remarks/>
    public string CodiceFiscaleDichiarante {
        get {
            return this.codiceFiscaleDichiaranteField;
        }
        set {
            this.codiceFiscaleDichiaranteField = value;
        }
    }
    
    /// <remarks/>
    public string CodiceCarica {
        get {
            return this.codiceCaricaField;
        }
        set {
            this.codiceCaricaField = value;
        }
    }
    
    /// <remarks/>
    public string IdSistema {
        get {
            return this.idSistemaField;
        }
        set {
            this.idSistemaField = value;
        }
    }
}

/// <remarks/>
[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.2046.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp")]
[System.Xml.Serialization.XmlRootAttribute(Namespace="urn:www.agenziaentrate.gov.it:specificheTecniche:sco:ivp", IsNullable=false)]
public partial class Fornitura {
    
    private Intestazione_IVP_Type intestazioneField;
    
    private Comunicazione_IVP_Type comunicazioneField;
    
    public Fornitura() {
        this.comunicazioneField = new Comunicazione_IVP_Type();
        this.intestazioneField = new Intestazione_IVP_Type();
    }
    
    /// <remarks/>
    public Intestazione_IVP_Type Intestazione {
        get {
            return this.intestazioneField;
        }
        set {
            this.intestazioneField = value;
        }
    }
    
    /// <remarks/>
    public Comunicazione_IVP_Type Comunicazione {
        get {
            return this.comunicazioneField;
        }
        set {
            this.comunicazioneField = value;
        }
    }
}
}
