using System.Xml.Serialization;

namespace Edilizia.Model;

// Il codice sorgente è stato generato automaticamente da xsd, Version=4.8.3928.0.

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/riepilogo")]
[System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/riepilogo", IsNullable=false)]
public class CNCE_Riepilogo {
    
    private string rI_PercContributiField;
    
    private string rI_ImportoContributiField;
    
    private string rI_ContributoAPEField;
    
    private string rI_IntegrazioneAPEField;
    
    private string rI_ContributoFondoSanitarioNazField;
    
    private string rI_ContributoFondoSanitarioNaz201810Field;
    
    private string rI_ContributoFondoSanitarioNaz201811Field;
    
    private string rI_ContributoFondoSanitarioNaz201812Field;
    
    private string rI_ContributoFondoSanitarioNaz201901Field;

    private string rI_VersaFondoSanNazImpiegatiField;

    private string rI_PercContrAssImprField;

    private string rI_ImportoContrAssImprField;

    private string rI_PercContrAssImprFPField;

    private string rI_ImportoContrAssImprFPField;
    
    private string rI_ImportoConguaglioField;
    
    private string rI_ImportoCreditoPrecField;
    
    private string rI_ImportoDebitoPrecField;
    
    private string rI_ImportoAltriDebitiField;
    
    private string rI_FondoPrepensionamento201810Field;
    
    private string rI_FondoPrepensionamento201811Field;
    
    private string rI_FondoPrepensionamento201812Field;
    
    private string rI_FondoPrepensionamento201901Field;
    
    private string rI_FondoOccupazioneField;
    
    private string rI_FondoOccupazione201810Field;
    
    private string rI_FondoOccupazione201811Field;
    
    private string rI_FondoOccupazione201812Field;
    
    private string rI_FondoOccupazione201901Field;

    private decimal rI_TotaleDaVersareField;

    private string rI_TotaleaCreditoField;

    private string[] rI_RecuperoAnno1Field;

    private string[] rI_RecuperoMese1Field;

    private string[] rI_RecuperoTipo1Field;

    private decimal[] rI_RecuperoImporto1Field;

    private string[] rI_RecuperoAnno2Field;

    private string[] rI_RecuperoMese2Field;

    private string[] rI_RecuperoTipo2Field;

    private decimal[] rI_RecuperoImporto2Field;

    private string[] rI_RecuperoAnno3Field;

    private string[] rI_RecuperoMese3Field;

    private string[] rI_RecuperoTipo3Field;

    private decimal[] rI_RecuperoImporto3Field;

    private string[] rI_RecuperoAnno4Field;

    private string[] rI_RecuperoMese4Field;

    private string[] rI_RecuperoTipo4Field;

    private decimal[] rI_RecuperoImporto4Field;

    private string[] rI_RecuperoAnno5Field;

    private string[] rI_RecuperoMese5Field;

    private string[] rI_RecuperoTipo5Field;

    private decimal[] rI_RecuperoImporto5Field;

    private string[] rI_RecuperoAnno6Field;

    private string[] rI_RecuperoMese6Field;

    private string[] rI_RecuperoTipo6Field;

    private decimal[] rI_RecuperoImporto6Field;

    private string[] rI_RecuperoAnno7Field;

    private string[] rI_RecuperoMese7Field;

    private string[] rI_RecuperoTipo7Field;

    private decimal[] rI_RecuperoImporto7Field;

    private string[] rI_RecuperoAnno8Field;

    private string[] rI_RecuperoMese8Field;

    private string[] rI_RecuperoTipo8Field;

    private decimal[] rI_RecuperoImporto8Field;

    private string[] rI_RecuperoAnno9Field;

    private string[] rI_RecuperoMese9Field;

    private string[] rI_RecuperoTipo9Field;

    private decimal[] rI_RecuperoImporto9Field;

    private string[] rI_RecuperoAnno10Field;

    private string[] rI_RecuperoMese10Field;

    private string[] rI_RecuperoTipo10Field;

    private decimal[] rI_RecuperoImporto10Field;

    private string[] rI_RecuperoAnno11Field;

    private string[] rI_RecuperoMese11Field;

    private string[] rI_RecuperoTipo11Field;

    private decimal[] rI_RecuperoImporto11Field;

    private string[] rI_RecuperoAnno12Field;

    private string[] rI_RecuperoMese12Field;

    private string[] rI_RecuperoTipo12Field;

    private decimal[] rI_RecuperoImporto12Field;

    private CNCE_AltriContributi[] cNCE_AltriContributiField;
    
    public string RI_PercContributi {
        get {
            return this.rI_PercContributiField;
        }
        set {
            this.rI_PercContributiField = value;
        }
    }
    
    public string RI_ImportoContributi {
        get {
            return this.rI_ImportoContributiField;
        }
        set {
            this.rI_ImportoContributiField = value;
        }
    }
    
    public string RI_ContributoAPE {
        get {
            return this.rI_ContributoAPEField;
        }
        set {
            this.rI_ContributoAPEField = value;
        }
    }
    
    public string RI_IntegrazioneAPE {
        get {
            return this.rI_IntegrazioneAPEField;
        }
        set {
            this.rI_IntegrazioneAPEField = value;
        }
    }
    
    public string RI_ContributoFondoSanitarioNaz {
        get {
            return this.rI_ContributoFondoSanitarioNazField;
        }
        set {
            this.rI_ContributoFondoSanitarioNazField = value;
        }
    }
    
    public string RI_ContributoFondoSanitarioNaz201810 {
        get {
            return this.rI_ContributoFondoSanitarioNaz201810Field;
        }
        set {
            this.rI_ContributoFondoSanitarioNaz201810Field = value;
        }
    }
    
    public string RI_ContributoFondoSanitarioNaz201811 {
        get {
            return this.rI_ContributoFondoSanitarioNaz201811Field;
        }
        set {
            this.rI_ContributoFondoSanitarioNaz201811Field = value;
        }
    }
    
    public string RI_ContributoFondoSanitarioNaz201812 {
        get {
            return this.rI_ContributoFondoSanitarioNaz201812Field;
        }
        set {
            this.rI_ContributoFondoSanitarioNaz201812Field = value;
        }
    }
    
    public string RI_ContributoFondoSanitarioNaz201901 {
        get {
            return this.rI_ContributoFondoSanitarioNaz201901Field;
        }
        set {
            this.rI_ContributoFondoSanitarioNaz201901Field = value;
        }
    }

    public string RI_VersaFondoSanNazImpiegati {
        get {
            return this.rI_VersaFondoSanNazImpiegatiField;
        }
        set {
            this.rI_VersaFondoSanNazImpiegatiField = value;
        }
    }
    
    public string RI_PercContrAssImpr {
        get {
            return this.rI_PercContrAssImprField;
        }
        set {
            this.rI_PercContrAssImprField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_ImportoContrAssImpr {
        get {
            return this.rI_ImportoContrAssImprField;
        }
        set {
            this.rI_ImportoContrAssImprField = value;
        }
    }
    
    public string RI_PercContrAssImprFP {
        get {
            return this.rI_PercContrAssImprFPField;
        }
        set {
            this.rI_PercContrAssImprFPField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_ImportoContrAssImprFP {
        get {
            return this.rI_ImportoContrAssImprFPField;
        }
        set {
            this.rI_ImportoContrAssImprFPField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_ImportoConguaglio {
        get {
            return this.rI_ImportoConguaglioField;
        }
        set {
            this.rI_ImportoConguaglioField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_ImportoCreditoPrec {
        get {
            return this.rI_ImportoCreditoPrecField;
        }
        set {
            this.rI_ImportoCreditoPrecField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_ImportoDebitoPrec {
        get {
            return this.rI_ImportoDebitoPrecField;
        }
        set {
            this.rI_ImportoDebitoPrecField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_ImportoAltriDebiti {
        get {
            return this.rI_ImportoAltriDebitiField;
        }
        set {
            this.rI_ImportoAltriDebitiField = value;
        }
    }
    
    public string RI_FondoPrepensionamento201810 {
        get {
            return this.rI_FondoPrepensionamento201810Field;
        }
        set {
            this.rI_FondoPrepensionamento201810Field = value;
        }
    }
    
    public string RI_FondoPrepensionamento201811 {
        get {
            return this.rI_FondoPrepensionamento201811Field;
        }
        set {
            this.rI_FondoPrepensionamento201811Field = value;
        }
    }
    
    public string RI_FondoPrepensionamento201812 {
        get {
            return this.rI_FondoPrepensionamento201812Field;
        }
        set {
            this.rI_FondoPrepensionamento201812Field = value;
        }
    }
    
    public string RI_FondoPrepensionamento201901 {
        get {
            return this.rI_FondoPrepensionamento201901Field;
        }
        set {
            this.rI_FondoPrepensionamento201901Field = value;
        }
    }
    
    public string RI_FondoOccupazione {
        get {
            return this.rI_FondoOccupazioneField;
        }
        set {
            this.rI_FondoOccupazioneField = value;
        }
    }
    
    public string RI_FondoOccupazione201810 {
        get {
            return this.rI_FondoOccupazione201810Field;
        }
        set {
            this.rI_FondoOccupazione201810Field = value;
        }
    }
    
    public string RI_FondoOccupazione201811 {
        get {
            return this.rI_FondoOccupazione201811Field;
        }
        set {
            this.rI_FondoOccupazione201811Field = value;
        }
    }
    
    public string RI_FondoOccupazione201812 {
        get {
            return this.rI_FondoOccupazione201812Field;
        }
        set {
            this.rI_FondoOccupazione201812Field = value;
        }
    }
    
    public string RI_FondoOccupazione201901 {
        get {
            return this.rI_FondoOccupazione201901Field;
        }
        set {
            this.rI_FondoOccupazione201901Field = value;
        }
    }

    public decimal RI_TotaleDaVersare {
        get {
            return this.rI_TotaleDaVersareField;
        }
        set {
            this.rI_TotaleDaVersareField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string RI_TotaleaCredito {
        get {
            return this.rI_TotaleaCreditoField;
        }
        set {
            this.rI_TotaleaCreditoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno1", DataType="integer")]
    public string[] RI_RecuperoAnno1 {
        get {
            return this.rI_RecuperoAnno1Field;
        }
        set {
            this.rI_RecuperoAnno1Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese1", DataType="integer")]
    public string[] RI_RecuperoMese1 {
        get {
            return this.rI_RecuperoMese1Field;
        }
        set {
            this.rI_RecuperoMese1Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo1")]
    public string[] RI_RecuperoTipo1 {
        get {
            return this.rI_RecuperoTipo1Field;
        }
        set {
            this.rI_RecuperoTipo1Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto1")]
    public decimal[] RI_RecuperoImporto1 {
        get {
            return this.rI_RecuperoImporto1Field;
        }
        set {
            this.rI_RecuperoImporto1Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno2", DataType="integer")]
    public string[] RI_RecuperoAnno2 {
        get {
            return this.rI_RecuperoAnno2Field;
        }
        set {
            this.rI_RecuperoAnno2Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese2", DataType="integer")]
    public string[] RI_RecuperoMese2 {
        get {
            return this.rI_RecuperoMese2Field;
        }
        set {
            this.rI_RecuperoMese2Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo2")]
    public string[] RI_RecuperoTipo2 {
        get {
            return this.rI_RecuperoTipo2Field;
        }
        set {
            this.rI_RecuperoTipo2Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto2")]
    public decimal[] RI_RecuperoImporto2 {
        get {
            return this.rI_RecuperoImporto2Field;
        }
        set {
            this.rI_RecuperoImporto2Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno3", DataType="integer")]
    public string[] RI_RecuperoAnno3 {
        get {
            return this.rI_RecuperoAnno3Field;
        }
        set {
            this.rI_RecuperoAnno3Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese3", DataType="integer")]
    public string[] RI_RecuperoMese3 {
        get {
            return this.rI_RecuperoMese3Field;
        }
        set {
            this.rI_RecuperoMese3Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo3")]
    public string[] RI_RecuperoTipo3 {
        get {
            return this.rI_RecuperoTipo3Field;
        }
        set {
            this.rI_RecuperoTipo3Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto3")]
    public decimal[] RI_RecuperoImporto3 {
        get {
            return this.rI_RecuperoImporto3Field;
        }
        set {
            this.rI_RecuperoImporto3Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno4", DataType="integer")]
    public string[] RI_RecuperoAnno4 {
        get {
            return this.rI_RecuperoAnno4Field;
        }
        set {
            this.rI_RecuperoAnno4Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese4", DataType="integer")]
    public string[] RI_RecuperoMese4 {
        get {
            return this.rI_RecuperoMese4Field;
        }
        set {
            this.rI_RecuperoMese4Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo4")]
    public string[] RI_RecuperoTipo4 {
        get {
            return this.rI_RecuperoTipo4Field;
        }
        set {
            this.rI_RecuperoTipo4Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto4")]
    public decimal[] RI_RecuperoImporto4 {
        get {
            return this.rI_RecuperoImporto4Field;
        }
        set {
            this.rI_RecuperoImporto4Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno5", DataType="integer")]
    public string[] RI_RecuperoAnno5 {
        get {
            return this.rI_RecuperoAnno5Field;
        }
        set {
            this.rI_RecuperoAnno5Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese5", DataType="integer")]
    public string[] RI_RecuperoMese5 {
        get {
            return this.rI_RecuperoMese5Field;
        }
        set {
            this.rI_RecuperoMese5Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo5")]
    public string[] RI_RecuperoTipo5 {
        get {
            return this.rI_RecuperoTipo5Field;
        }
        set {
            this.rI_RecuperoTipo5Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto5")]
    public decimal[] RI_RecuperoImporto5 {
        get {
            return this.rI_RecuperoImporto5Field;
        }
        set {
            this.rI_RecuperoImporto5Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno6", DataType="integer")]
    public string[] RI_RecuperoAnno6 {
        get {
            return this.rI_RecuperoAnno6Field;
        }
        set {
            this.rI_RecuperoAnno6Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese6", DataType="integer")]
    public string[] RI_RecuperoMese6 {
        get {
            return this.rI_RecuperoMese6Field;
        }
        set {
            this.rI_RecuperoMese6Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo6")]
    public string[] RI_RecuperoTipo6 {
        get {
            return this.rI_RecuperoTipo6Field;
        }
        set {
            this.rI_RecuperoTipo6Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto6")]
    public decimal[] RI_RecuperoImporto6 {
        get {
            return this.rI_RecuperoImporto6Field;
        }
        set {
            this.rI_RecuperoImporto6Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno7", DataType="integer")]
    public string[] RI_RecuperoAnno7 {
        get {
            return this.rI_RecuperoAnno7Field;
        }
        set {
            this.rI_RecuperoAnno7Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese7", DataType="integer")]
    public string[] RI_RecuperoMese7 {
        get {
            return this.rI_RecuperoMese7Field;
        }
        set {
            this.rI_RecuperoMese7Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo7")]
    public string[] RI_RecuperoTipo7 {
        get {
            return this.rI_RecuperoTipo7Field;
        }
        set {
            this.rI_RecuperoTipo7Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto7")]
    public decimal[] RI_RecuperoImporto7 {
        get {
            return this.rI_RecuperoImporto7Field;
        }
        set {
            this.rI_RecuperoImporto7Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno8", DataType="integer")]
    public string[] RI_RecuperoAnno8 {
        get {
            return this.rI_RecuperoAnno8Field;
        }
        set {
            this.rI_RecuperoAnno8Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese8", DataType="integer")]
    public string[] RI_RecuperoMese8 {
        get {
            return this.rI_RecuperoMese8Field;
        }
        set {
            this.rI_RecuperoMese8Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo8")]
    public string[] RI_RecuperoTipo8 {
        get {
            return this.rI_RecuperoTipo8Field;
        }
        set {
            this.rI_RecuperoTipo8Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto8")]
    public decimal[] RI_RecuperoImporto8 {
        get {
            return this.rI_RecuperoImporto8Field;
        }
        set {
            this.rI_RecuperoImporto8Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno9", DataType="integer")]
    public string[] RI_RecuperoAnno9 {
        get {
            return this.rI_RecuperoAnno9Field;
        }
        set {
            this.rI_RecuperoAnno9Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese9", DataType="integer")]
    public string[] RI_RecuperoMese9 {
        get {
            return this.rI_RecuperoMese9Field;
        }
        set {
            this.rI_RecuperoMese9Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo9")]
    public string[] RI_RecuperoTipo9 {
        get {
            return this.rI_RecuperoTipo9Field;
        }
        set {
            this.rI_RecuperoTipo9Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto9")]
    public decimal[] RI_RecuperoImporto9 {
        get {
            return this.rI_RecuperoImporto9Field;
        }
        set {
            this.rI_RecuperoImporto9Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno10", DataType="integer")]
    public string[] RI_RecuperoAnno10 {
        get {
            return this.rI_RecuperoAnno10Field;
        }
        set {
            this.rI_RecuperoAnno10Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese10", DataType="integer")]
    public string[] RI_RecuperoMese10 {
        get {
            return this.rI_RecuperoMese10Field;
        }
        set {
            this.rI_RecuperoMese10Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo10")]
    public string[] RI_RecuperoTipo10 {
        get {
            return this.rI_RecuperoTipo10Field;
        }
        set {
            this.rI_RecuperoTipo10Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto10")]
    public decimal[] RI_RecuperoImporto10 {
        get {
            return this.rI_RecuperoImporto10Field;
        }
        set {
            this.rI_RecuperoImporto10Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno11", DataType="integer")]
    public string[] RI_RecuperoAnno11 {
        get {
            return this.rI_RecuperoAnno11Field;
        }
        set {
            this.rI_RecuperoAnno11Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese11", DataType="integer")]
    public string[] RI_RecuperoMese11 {
        get {
            return this.rI_RecuperoMese11Field;
        }
        set {
            this.rI_RecuperoMese11Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo11")]
    public string[] RI_RecuperoTipo11 {
        get {
            return this.rI_RecuperoTipo11Field;
        }
        set {
            this.rI_RecuperoTipo11Field = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto11")]
    public decimal[] RI_RecuperoImporto11 {
        get {
            return this.rI_RecuperoImporto11Field;
        }
        set {
            this.rI_RecuperoImporto11Field = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoAnno12", DataType="integer")]
    public string[] RI_RecuperoAnno12 {
        get {
            return this.rI_RecuperoAnno12Field;
        }
        set {
            this.rI_RecuperoAnno12Field = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoMese12", DataType="integer")]
    public string[] RI_RecuperoMese12 {
        get {
            return this.rI_RecuperoMese12Field;
        }
        set {
            this.rI_RecuperoMese12Field = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoTipo12")]
    public string[] RI_RecuperoTipo12 {
        get {
            return this.rI_RecuperoTipo12Field;
        }
        set {
            this.rI_RecuperoTipo12Field = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("RI_RecuperoImporto12")]
    public decimal[] RI_RecuperoImporto12 {
        get {
            return this.rI_RecuperoImporto12Field;
        }
        set {
            this.rI_RecuperoImporto12Field = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("CNCE_AltriContributi", Namespace="http://mut.cnce.it/schemas/denunce/altricontributi")]
    public CNCE_AltriContributi[] CNCE_AltriContributi {
        get {
            return this.cNCE_AltriContributiField;
        }
        set {
            this.cNCE_AltriContributiField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="http://mut.cnce.it/schemas/denunce/altricontributi")]
[System.Xml.Serialization.XmlRootAttribute(Namespace="http://mut.cnce.it/schemas/denunce/altricontributi", IsNullable=false)]
public class CNCE_AltriContributi {
    
    private string aC_CodiceContributoField;
    
    private string aC_DescrContributoField;
    
    private decimal aC_PercContributoField;
    
    private string aC_ImportoContributoField;
    
    public string AC_CodiceContributo {
        get {
            return this.aC_CodiceContributoField;
        }
        set {
            this.aC_CodiceContributoField = value;
        }
    }
    
    public string AC_DescrContributo {
        get {
            return this.aC_DescrContributoField;
        }
        set {
            this.aC_DescrContributoField = value;
        }
    }
    
    public decimal AC_PercContributo {
        get {
            return this.aC_PercContributoField;
        }
        set {
            this.aC_PercContributoField = value;
        }
    }
    
    [System.Xml.Serialization.XmlElementAttribute(DataType="integer")]
    public string AC_ImportoContributo {
        get {
            return this.aC_ImportoContributoField;
        }
        set {
            this.aC_ImportoContributoField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.8.3928.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace="", IsNullable=false)]
public class CNCEDatiCantiere {
    
    private string iM_CodiceCEField;
    
    private string iM_DenominazioneImpresaField;
    
    private string iM_CodFiscaleImpresaField;
    
    private string iM_PartitaIVAField;
    
    private string cA_CodiceUnivocoCongruitaField;
    
    private string cA_DenominazioneField;
    
    private string cA_ProtocolloSisma2016Field;
    
    private string cA_FlagCantiereSisma2016Field;
    
    private string cA_CAPField;
    
    private string cA_TipoViaField;
    
    private string cA_IndirizzoField;
    
    private string cA_NumeroCivicoField;
    
    private string cA_LocalitaField;
    
    private string cA_CodiceComuneField;
    
    private string cA_ComuneField;
    
    private string cA_ProvinciaField;
    
    public string IM_CodiceCE {
        get {
            return this.iM_CodiceCEField;
        }
        set {
            this.iM_CodiceCEField = value;
        }
    }
    
    public string IM_DenominazioneImpresa {
        get {
            return this.iM_DenominazioneImpresaField;
        }
        set {
            this.iM_DenominazioneImpresaField = value;
        }
    }
    
    public string IM_CodFiscaleImpresa {
        get {
            return this.iM_CodFiscaleImpresaField;
        }
        set {
            this.iM_CodFiscaleImpresaField = value;
        }
    }
    
    public string IM_PartitaIVA {
        get {
            return this.iM_PartitaIVAField;
        }
        set {
            this.iM_PartitaIVAField = value;
        }
    }
    
    public string CA_CodiceUnivocoCongruita {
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
    
    public string CA_CAP {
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
}
