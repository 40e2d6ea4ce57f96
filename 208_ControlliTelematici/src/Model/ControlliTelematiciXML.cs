using System.Xml.Serialization;

namespace ControlliTelematici.Model;

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
[System.Xml.Serialization.XmlRootAttribute(Namespace = "", IsNullable = false)]
public partial class UniEMensIndivAutoInterface
{

    private UniEMensIndivAutoInterfaceAmbiente ambienteField;

    private UniEMensIndivAutoInterfaceAreaMessaggiMessaggio[] areaMessaggiField;

    private UniEMensIndivAutoInterfaceFileDaElaborare fileDaElaborareField;

    private UniEMensIndivAutoInterfaceForzatura[] forzaturaElaborazioniField;

    private UniEMensIndivAutoInterfaceRiepilogo riepilogoField;

    private UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazione[] esitiElaborazioneField;

    public UniEMensIndivAutoInterfaceAmbiente Ambiente
    {
        get
        {
            return this.ambienteField;
        }
        set
        {
            this.ambienteField = value;
        }
    }

    [System.Xml.Serialization.XmlArrayItemAttribute("Messaggio", typeof(UniEMensIndivAutoInterfaceAreaMessaggiMessaggio), IsNullable = false)]
    public UniEMensIndivAutoInterfaceAreaMessaggiMessaggio[] AreaMessaggi
    {
        get
        {
            return this.areaMessaggiField;
        }
        set
        {
            this.areaMessaggiField = value;
        }
    }

    public UniEMensIndivAutoInterfaceFileDaElaborare FileDaElaborare
    {
        get
        {
            return this.fileDaElaborareField;
        }
        set
        {
            this.fileDaElaborareField = value;
        }
    }

    [System.Xml.Serialization.XmlArrayItemAttribute("Forzatura", IsNullable = false)]
    public UniEMensIndivAutoInterfaceForzatura[] ForzaturaElaborazioni
    {
        get
        {
            return this.forzaturaElaborazioniField;
        }
        set
        {
            this.forzaturaElaborazioniField = value;
        }
    }

    public UniEMensIndivAutoInterfaceRiepilogo Riepilogo
    {
        get
        {
            return this.riepilogoField;
        }
        set
        {
            this.riepilogoField = value;
        }
    }

    [System.Xml.Serialization.XmlArrayItemAttribute("EsitoElaborazione", typeof(UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazione), IsNullable = false)]
    public UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazione[] EsitiElaborazione
    {
        get
        {
            return this.esitiElaborazioneField;
        }
        set
        {
            this.esitiElaborazioneField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceAmbiente
{

    private CodiciRitornoProgramma[] ritornoProgrammaField;

    private string versioneProtocolloInterfacciaField;

    private string percorsoFileTemporaneiField;

    private string percorsoFileLogField;

    private string nomeFileLogField;

    private string percorsoFileEsitoField;

    private string percorsoOutputField;

    private CostantiSINO separaPercorsiOutputField;

    private bool separaPercorsiOutputFieldSpecified;

    private UniEMensIndivAutoInterfaceAmbienteProxyRete proxyReteField;

    private CostantiSINO echoMessaggiSuConsoleField;

    private bool echoMessaggiSuConsoleFieldSpecified;

    private CostantiSINO messaggiVerbosiField;

    private bool messaggiVerbosiFieldSpecified;

    public UniEMensIndivAutoInterfaceAmbiente()
    {
        this.versioneProtocolloInterfacciaField = "1.0";
    }

    [System.Xml.Serialization.XmlElementAttribute("RitornoProgramma")]
    public CodiciRitornoProgramma[] RitornoProgramma
    {
        get
        {
            return this.ritornoProgrammaField;
        }
        set
        {
            this.ritornoProgrammaField = value;
        }
    }

    public string VersioneProtocolloInterfaccia
    {
        get
        {
            return this.versioneProtocolloInterfacciaField;
        }
        set
        {
            this.versioneProtocolloInterfacciaField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute(DataType = "anyURI")]
    public string PercorsoFileTemporanei
    {
        get
        {
            return this.percorsoFileTemporaneiField;
        }
        set
        {
            this.percorsoFileTemporaneiField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute(DataType = "anyURI")]
    public string PercorsoFileLog
    {
        get
        {
            return this.percorsoFileLogField;
        }
        set
        {
            this.percorsoFileLogField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute(DataType = "anyURI")]
    public string PercorsoFileEsito
    {
        get
        {
            return this.percorsoFileEsitoField;
        }
        set
        {
            this.percorsoFileEsitoField = value;
        }
    }

    public string NomeFileLog
    {
        get
        {
            return this.nomeFileLogField;
        }
        set
        {
            this.nomeFileLogField = value;
        }
    }


    [System.Xml.Serialization.XmlElementAttribute(DataType = "anyURI")]
    public string PercorsoOutput
    {
        get
        {
            return this.percorsoOutputField;
        }
        set
        {
            this.percorsoOutputField = value;
        }
    }


    public CostantiSINO SeparaPercorsiOutput
    {
        get
        {
            return this.separaPercorsiOutputField;
        }
        set
        {
            this.separaPercorsiOutputField = value;
        }
    }

    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool SeparaPercorsiOutputSpecified
    {
        get
        {
            return this.separaPercorsiOutputFieldSpecified;
        }
        set
        {
            this.separaPercorsiOutputFieldSpecified = value;
        }
    }

    public UniEMensIndivAutoInterfaceAmbienteProxyRete ProxyRete
    {
        get
        {
            return this.proxyReteField;
        }
        set
        {
            this.proxyReteField = value;
        }
    }

    public CostantiSINO EchoMessaggiSuConsole
    {
        get
        {
            return this.echoMessaggiSuConsoleField;
        }
        set
        {
            this.echoMessaggiSuConsoleField = value;
        }
    }

    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool EchoMessaggiSuConsoleSpecified
    {
        get
        {
            return this.echoMessaggiSuConsoleFieldSpecified;
        }
        set
        {
            this.echoMessaggiSuConsoleFieldSpecified = value;
        }
    }

    public CostantiSINO MessaggiVerbosi
    {
        get
        {
            return this.messaggiVerbosiField;
        }
        set
        {
            this.messaggiVerbosiField = value;
        }
    }

    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool MessaggiVerbosiSpecified
    {
        get
        {
            return this.messaggiVerbosiFieldSpecified;
        }
        set
        {
            this.messaggiVerbosiFieldSpecified = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceAmbienteProxyRete
{

    private ProtocolliProxy protocolloField;

    private string utenteField;

    private string passwordField;

    private string dominioField;

    private string nomeServerField;

    private string numeroPortaField;

    private ModalitaProxy modalitaField;

    public ProtocolliProxy Protocollo
    {
        get
        {
            return this.protocolloField;
        }
        set
        {
            this.protocolloField = value;
        }
    }

    public string Utente
    {
        get
        {
            return this.utenteField;
        }
        set
        {
            this.utenteField = value;
        }
    }

    public string Password
    {
        get
        {
            return this.passwordField;
        }
        set
        {
            this.passwordField = value;
        }
    }

    public string Dominio
    {
        get
        {
            return this.dominioField;
        }
        set
        {
            this.dominioField = value;
        }
    }

    public string NomeServer
    {
        get
        {
            return this.nomeServerField;
        }
        set
        {
            this.nomeServerField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute(DataType = "integer")]
    public string NumeroPorta
    {
        get
        {
            return this.numeroPortaField;
        }
        set
        {
            this.numeroPortaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public ModalitaProxy Modalita
    {
        get
        {
            return this.modalitaField;
        }
        set
        {
            this.modalitaField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
public partial class Errore
{

    private ErroreMsg msgField;

    private ErroreChiave[] chiaveField;

    private ErroreArgomento[] argomentoField;

    private string iderrField;

    private string gravitaField;

    private string contestoField;

    private string annoMeseDenunciaField;

    private string cFAziendaField;

    private string matricolaField;

    private string cFLavoratoreField;

    private string rigaField;

    private string posField;

    private string cIDAField;

    public ErroreMsg Msg
    {
        get
        {
            return this.msgField;
        }
        set
        {
            this.msgField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("Chiave")]
    public ErroreChiave[] Chiave
    {
        get
        {
            return this.chiaveField;
        }
        set
        {
            this.chiaveField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("Argomento")]
    public ErroreArgomento[] Argomento
    {
        get
        {
            return this.argomentoField;
        }
        set
        {
            this.argomentoField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string iderr
    {
        get
        {
            return this.iderrField;
        }
        set
        {
            this.iderrField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string gravita
    {
        get
        {
            return this.gravitaField;
        }
        set
        {
            this.gravitaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string contesto
    {
        get
        {
            return this.contestoField;
        }
        set
        {
            this.contestoField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string AnnoMeseDenuncia
    {
        get
        {
            return this.annoMeseDenunciaField;
        }
        set
        {
            this.annoMeseDenunciaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CFAzienda
    {
        get
        {
            return this.cFAziendaField;
        }
        set
        {
            this.cFAziendaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Matricola
    {
        get
        {
            return this.matricolaField;
        }
        set
        {
            this.matricolaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CFLavoratore
    {
        get
        {
            return this.cFLavoratoreField;
        }
        set
        {
            this.cFLavoratoreField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string riga
    {
        get
        {
            return this.rigaField;
        }
        set
        {
            this.rigaField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string pos
    {
        get
        {
            return this.posField;
        }
        set
        {
            this.posField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string CIDA
    {
        get
        {
            return this.cIDAField;
        }
        set
        {
            this.cIDAField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
public partial class EsitoControlli
{

    private string inizioField;

    private Errore[] erroreField;

    private string fineField;

    public string Inizio
    {
        get
        {
            return this.inizioField;
        }
        set
        {
            this.inizioField = value;
        }
    }

    [System.Xml.Serialization.XmlElementAttribute("Errore")]
    public Errore[] Errore
    {
        get
        {
            return this.erroreField;
        }
        set
        {
            this.erroreField = value;
        }
    }

    public string Fine
    {
        get
        {
            return this.fineField;
        }
        set
        {
            this.fineField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceAreaMessaggiMessaggio
{

    private string testoField;

    private GravitaMessaggio gravitaField;

    private bool gravitaFieldSpecified;

    private string nomeFileField;

    public string Testo
    {
        get
        {
            return this.testoField;
        }
        set
        {
            this.testoField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public GravitaMessaggio Gravita
    {
        get
        {
            return this.gravitaField;
        }
        set
        {
            this.gravitaField = value;
        }
    }

    [System.Xml.Serialization.XmlIgnoreAttribute()]
    public bool GravitaSpecified
    {
        get
        {
            return this.gravitaFieldSpecified;
        }
        set
        {
            this.gravitaFieldSpecified = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string NomeFile
    {
        get
        {
            return this.nomeFileField;
        }
        set
        {
            this.nomeFileField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceFileDaElaborare
{

    private string percorsoField;

    private string mascheraFileField;

    private string eccezioniField;

    private ModalitaEsecuzione modalitaField;

    [System.Xml.Serialization.XmlElementAttribute(DataType = "anyURI")]
    public string Percorso
    {
        get
        {
            return this.percorsoField;
        }
        set
        {
            this.percorsoField = value;
        }
    }

    public string MascheraFile
    {
        get
        {
            return this.mascheraFileField;
        }
        set
        {
            this.mascheraFileField = value;
        }
    }

    public string Eccezioni
    {
        get
        {
            return this.eccezioniField;
        }
        set
        {
            this.eccezioniField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public ModalitaEsecuzione Modalita
    {
        get
        {
            return this.modalitaField;
        }
        set
        {
            this.modalitaField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceRiepilogo
{

    private int flussiDaElaborareField;

    private int flussiElaboratiField;

    private int flussiEsclusiField;

    private int flussiElaboratiCorrettamenteField;

    private int flussiNonValidiField;

    private int flussiConErroriBloccantiField;

    private int flussiConErroriForzabiliField;

    private int flussiConErroriApplicativiField;

    private int flussiForzatiField;

    private string timeStampInizioField;

    private string timeStampFineField;

    private string durataComplessivaField;

    private string durataMediaFlussiField;

    public int FlussiDaElaborare
    {
        get
        {
            return this.flussiDaElaborareField;
        }
        set
        {
            this.flussiDaElaborareField = value;
        }
    }

    public int FlussiElaborati
    {
        get
        {
            return this.flussiElaboratiField;
        }
        set
        {
            this.flussiElaboratiField = value;
        }
    }

    public int FlussiEsclusi
    {
        get
        {
            return this.flussiEsclusiField;
        }
        set
        {
            this.flussiEsclusiField = value;
        }
    }

    public int FlussiElaboratiCorrettamente
    {
        get
        {
            return this.flussiElaboratiCorrettamenteField;
        }
        set
        {
            this.flussiElaboratiCorrettamenteField = value;
        }
    }

    public int FlussiNonValidi
    {
        get
        {
            return this.flussiNonValidiField;
        }
        set
        {
            this.flussiNonValidiField = value;
        }
    }

    public int FlussiConErroriBloccanti
    {
        get
        {
            return this.flussiConErroriBloccantiField;
        }
        set
        {
            this.flussiConErroriBloccantiField = value;
        }
    }

    public int FlussiConErroriForzabili
    {
        get
        {
            return this.flussiConErroriForzabiliField;
        }
        set
        {
            this.flussiConErroriForzabiliField = value;
        }
    }

    public int FlussiConErroriApplicativi
    {
        get
        {
            return this.flussiConErroriApplicativiField;
        }
        set
        {
            this.flussiConErroriApplicativiField = value;
        }
    }

    public int FlussiForzati
    {
        get
        {
            return this.flussiForzatiField;
        }
        set
        {
            this.flussiForzatiField = value;
        }
    }

    public string TimeStampInizio
    {
        get
        {
            return this.timeStampInizioField;
        }
        set
        {
            this.timeStampInizioField = value;
        }
    }

    public string TimeStampFine
    {
        get
        {
            return this.timeStampFineField;
        }
        set
        {
            this.timeStampFineField = value;
        }
    }

    public string DurataComplessiva
    {
        get
        {
            return this.durataComplessivaField;
        }
        set
        {
            this.durataComplessivaField = value;
        }
    }

    public string DurataMediaFlussi
    {
        get
        {
            return this.durataMediaFlussiField;
        }
        set
        {
            this.durataMediaFlussiField = value;
        }
    }
}

[System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0")]
[System.SerializableAttribute()]
[System.Diagnostics.DebuggerStepThroughAttribute()]
[System.ComponentModel.DesignerCategoryAttribute("code")]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazione
{

    private int          versCtrlField;

    private object       fileUniEMField;

    private EsitoControlli   erroriValidazioneField;

    private UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazioneRigaErrore[] erroriVerificaAnagraficaExINPDAPField;

    private EsitoControlli   esitoControlliEstesiField;

    private ValoriEsitoElaborazione rcField;

    private string       nomeFileField;

    public int VersCtrl
    {
        get
        {
            return this.versCtrlField;
        }
        set
        {
            this.versCtrlField = value;
        }
    }

    public object FileUniEM
    {
        get
        {
            return this.fileUniEMField;
        }
        set
        {
            this.fileUniEMField = value;
        }
    }

    public EsitoControlli ErroriValidazione
    {
        get
        {
            return this.erroriValidazioneField;
        }
        set
        {
            this.erroriValidazioneField = value;
        }
    }

    [System.Xml.Serialization.XmlArrayItemAttribute("RigaErrore", IsNullable = false)]
    public UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazioneRigaErrore[] ErroriVerificaAnagraficaExINPDAP
    {
        get
        {
            return this.erroriVerificaAnagraficaExINPDAPField;
        }
        set
        {
            this.erroriVerificaAnagraficaExINPDAPField = value;
        }
    }

    public EsitoControlli EsitoControlliEstesi
    {
        get
        {
            return this.esitoControlliEstesiField;
        }
        set
        {
            this.esitoControlliEstesiField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public ValoriEsitoElaborazione RC
    {
        get
        {
            return this.rcField;
        }
        set
        {
            this.rcField = value;
        }
    }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string NomeFile
    {
        get
        {
            return this.nomeFileField;
        }
        set
        {
            this.nomeFileField = value;
        }
    }
}

// The types below are named by the interface classes above and by the check window; their
// members are those that the files read and write.

[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class ErroreMsg
{
    [System.Xml.Serialization.XmlTextAttribute()]
    public string Value { get; set; }
}

[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class ErroreChiave
{
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string Nome { get; set; }

    [System.Xml.Serialization.XmlTextAttribute()]
    public string Value { get; set; }
}

[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class ErroreArgomento
{
    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string DatoErrato { get; set; }

    [System.Xml.Serialization.XmlTextAttribute()]
    public string Value { get; set; }
}

[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceForzatura
{
    public UniEMensIndivAutoInterfaceForzaturaEsitoControlliEstesi EsitoControlliEstesi { get; set; }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public string NomeFile { get; set; }

    [System.Xml.Serialization.XmlAttributeAttribute()]
    public int VersCtrlPrimaEsecuzione { get; set; }
}

[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceForzaturaEsitoControlliEstesi
{
    public string Inizio { get; set; }

    [System.Xml.Serialization.XmlElementAttribute("Errore")]
    public Errore[] Errore { get; set; }

    public string Fine { get; set; }
}

[System.SerializableAttribute()]
[System.Xml.Serialization.XmlTypeAttribute(AnonymousType = true)]
public partial class UniEMensIndivAutoInterfaceEsitiElaborazioneEsitoElaborazioneRigaErrore
{
    public string MotivoErrore { get; set; }
}

/// <summary>Run mode of the validator: a real run, a trial run, or the positions check.</summary>
[System.SerializableAttribute()]
public enum ModalitaEsecuzione
{
    Esecuzione,
    Prova,
    Check,
}

/// <summary>Outcome of one file, after the counters of the summary (Riepilogo).</summary>
[System.SerializableAttribute()]
public enum ValoriEsitoElaborazione
{
    ElaboratoCorrettamente,
    NonValido,
    ErroriBloccanti,
    ErroriForzabili,
    ErroriApplicativi,
    Forzato,
    Escluso,
}

[System.SerializableAttribute()]
public enum CostantiSINO
{
    SI,
    NO,
}

[System.SerializableAttribute()]
public enum GravitaMessaggio
{
    Informazione,
    Avvertimento,
    Errore,
}

[System.SerializableAttribute()]
public enum CodiciRitornoProgramma
{
    OK,
    KO,
}

[System.SerializableAttribute()]
public enum ProtocolliProxy
{
    HTTP,
    HTTPS,
}

[System.SerializableAttribute()]
public enum ModalitaProxy
{
    Manuale,
    Automatica,
}
