/*
 * Declares the client-side WCF contract for a SOAP web service, one interface method per remote
 * operation. Every operation appears twice: a blocking member and a Task-returning member with the
 * same Action URI, which WCF treats as one operation. A channel factory or a ClientBase proxy,
 * bound to a configured endpoint, supplies the implementation. The interface holds no state and
 * needs no particular call order: each member is an independent request-reply exchange. Parameters
 * and results travel through XmlSerializer, so every data type named here has to stay serializable
 * by it, with public settable members and parameterless constructors.
 */
namespace LibreriaWS.WSAttivazioni {
    using System;

    /// <summary>
    /// The attribute marks the interface as emitted by the Svcutil metadata tool. The
    /// ServiceContract attribute below it fixes two things. Its Namespace is the base for element
    /// names and every Action URI. Its ConfigurationName is the key an endpoint's contract setting
    /// in configuration must name exactly, or the channel factory cannot find its binding and
    /// address.
    /// </summary>
    [global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dalvonor.com/ws", ConfigurationName="LibreriaWS.WSAttivazioni.WSAttivazioniSoap")]
    public interface WSAttivazioniSoap {
        
        /// <summary>
        /// The Action string is what the server dispatches on, so it must match the published
        /// action exactly. ReplyAction "*" makes the client accept the reply whatever action header
        /// it carries. XmlSerializerFormat with SupportFaults true makes WCF serialize this
        /// operation, its SOAP faults included, with XmlSerializer. A fault reaches the caller as a
        /// FaultException instead of a raw message. The int array result may arrive null as well as
        /// empty, so check for both.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiRiattivazioni", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int[] LeggiRiattivazioni(int licenzauso);
        
        /// <summary>
        /// WCF pairs this member with the blocking one above by the shared Action and the Async
        /// suffix, so both must keep the same Action and the same parameters. The serializer
        /// setting on the blocking member applies to the whole operation, which is why this member
        /// carries no XmlSerializerFormat of its own.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiRiattivazioni", ReplyAction="*")]
        System.Threading.Tasks.Task<int[]> LeggiRiattivazioniAsync(int licenzauso);
        
        /// <summary>
        /// Returns void but is not marked IsOneWay, so it is still request-reply. The call blocks
        /// until the server answers, and a server-side failure comes back as a fault exception.
        /// Both ints are positional in C#, but on the wire they travel as elements named licenzauso
        /// and anno.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaRiattivazioneAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaRiattivazioneAnno(int licenzauso, int anno);
        
        /// <summary>
        /// Awaiting the Task raises the same fault exception the blocking call would throw. A Task
        /// that is never awaited leaves any failure unobserved.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaRiattivazioneAnno", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaRiattivazioneAnnoAsync(int licenzauso, int anno);
        
        /// <summary>
        /// Takes two independent arrays. Nothing in the contract ties their lengths or order
        /// together, so any pairing between listaclienti and lista is up to the server.
        /// XmlSerializer writes each array as a wrapped sequence of items, and a null array is
        /// written differently from an empty one.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/RicalcoloModuliAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void RicalcoloModuliAnno(int[] listaclienti, ModuliAnno[] lista);
        
        /// <summary>
        /// The async form of the two-array call sends both arrays in one message, just as the
        /// blocking form does. Changing either array's element type means changing both members
        /// together.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/RicalcoloModuliAnno", ReplyAction="*")]
        System.Threading.Tasks.Task RicalcoloModuliAnnoAsync(int[] listaclienti, ModuliAnno[] lista);
        
        /// <summary>
        /// Sends only an int licence number and gets nothing back. Success means only that the
        /// reply arrived without a fault.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaClientiCore", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AggiornaClientiCore(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaClientiCore", ReplyAction="*")]
        System.Threading.Tasks.Task AggiornaClientiCoreAsync(int licenzauso);
        
        /// <summary>
        /// The bool is the only result. A failure on the server arrives as an exception, not as
        /// false, so callers need both a check of the value and exception handling.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiClientiCore", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool LeggiClientiCore(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiClientiCore", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> LeggiClientiCoreAsync(int licenzauso);
        
        /// <summary>
        /// Here the licence travels as a string under the parameter name LicenzaUso, while many
        /// other operations pass an int named licenzauso. The parameter name becomes the XML
        /// element name, and XML names are case-sensitive. Renaming it or changing its type changes
        /// the message the server has to bind.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiDatiClienteFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiClienteFE LeggiDatiClienteFE(string LicenzaUso, int idazienda);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiDatiClienteFE", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiClienteFE> LeggiDatiClienteFEAsync(string LicenzaUso, int idazienda);
        
        /// <summary>
        /// Takes no arguments, so what the returned array holds is decided entirely by the server.
        /// Expect null as well as an empty array.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiDatiClientiFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiClienteFE[] LeggiDatiClientiFE();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiDatiClientiFE", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiClienteFE[]> LeggiDatiClientiFEAsync();
        
        /// <summary>
        /// Accepts the same DatiClienteFE type the two read operations above return, so a record
        /// read there can be edited and sent back here. The int result is whatever the server
        /// reports.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutDatiClienteFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int PutDatiClienteFE(DatiClienteFE datife);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutDatiClienteFE", ReplyAction="*")]
        System.Threading.Tasks.Task<int> PutDatiClienteFEAsync(DatiClienteFE datife);
        
        /// <summary>
        /// MessageParameter pins the wire element name to descrizioneinterna, while the C#
        /// parameter is called descrizioneinterna1. The message therefore carries the same element
        /// name as the async member, whose parameter already has that name. Drop the attribute and
        /// the element becomes descrizioneinterna1, which no longer matches the async form.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/DescrizioneInterna", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void DescrizioneInterna(int licenzauso, [System.ServiceModel.MessageParameterAttribute(Name="descrizioneinterna")] string descrizioneinterna1);
        
        /// <summary>
        /// The parameter name descrizioneinterna is used directly as the element name. It agrees
        /// with the name the blocking member forces through MessageParameter, so both forms send
        /// identical messages.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/DescrizioneInterna", ReplyAction="*")]
        System.Threading.Tasks.Task DescrizioneInternaAsync(int licenzauso, string descrizioneinterna);
        
        /// <summary>
        /// Takes no arguments, so the service acts on bridator own state. Each call is a full round trip
        /// with nothing to identify the caller beyond the binding's credentials.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/UpdatePassword", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void UpdatePassword();
        
        /// <summary>
        /// The async pair of the argument-less operation above shares its Action, so awaiting it
        /// performs the same single round trip.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/UpdatePassword", ReplyAction="*")]
        System.Threading.Tasks.Task UpdatePasswordAsync();
        
        /// <summary>
        /// Returns an array of DatiFormule for an int licence number. The element type is the same
        /// one GetDatiFormula returns and PutDatiFormule accepts.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFormule", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiFormule[] GetFormule(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFormule", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiFormule[]> GetFormuleAsync(int licenzauso);
        
        /// <summary>
        /// Looks up a single DatiFormule by int id. The id is a separate key from the licence
        /// number the list call above takes.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetDatiFormula", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiFormule GetDatiFormula(int id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetDatiFormula", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiFormule> GetDatiFormulaAsync(int id);
        
        /// <summary>
        /// Sends a whole DatiFormule object and returns nothing. XmlSerializer writes only its
        /// public serializable members, and the reply carries no result to confirm the write.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutDatiFormule", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void PutDatiFormule(DatiFormule dato);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutDatiFormule", ReplyAction="*")]
        System.Threading.Tasks.Task PutDatiFormuleAsync(DatiFormule dato);
        
        /// <summary>
        /// Unlike its neighbours, this operation takes a request object and returns a response
        /// object. Whatever values it needs are members of CancellaDatiFormuleRequest, and any
        /// result sits in CancellaDatiFormuleResponse. Callers build the request instead of passing
        /// values directly.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaDatiFormule", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        CancellaDatiFormuleResponse CancellaDatiFormule(CancellaDatiFormuleRequest request);
        
        /// <summary>
        /// The async form takes the same request type and yields the same response type once
        /// awaited. Both members must keep matching wrapper types.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaDatiFormule", ReplyAction="*")]
        System.Threading.Tasks.Task<CancellaDatiFormuleResponse> CancellaDatiFormuleAsync(CancellaDatiFormuleRequest request);
        
        /// <summary>
        /// Both parameters are ints, so swapping licenzaprecedente and licenzauso at a call site
        /// compiles cleanly. The server then receives each value under the other's element name.
        /// Keep the argument order as declared.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CambiaLicenzaFormule", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CambiaLicenzaFormule(int licenzaprecedente, int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CambiaLicenzaFormule", ReplyAction="*")]
        System.Threading.Tasks.Task CambiaLicenzaFormuleAsync(int licenzaprecedente, int licenzauso);
        
        /// <summary>
        /// Takes no input and returns nothing, so its effect is chosen wholly on the server. The
        /// only signal a caller gets is whether a fault came back.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CorreggiSecondario", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CorreggiSecondario();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CorreggiSecondario", ReplyAction="*")]
        System.Threading.Tasks.Task CorreggiSecondarioAsync();
        
        /// <summary>
        /// Returns a single LicenzePaghe object for an int licence number. It may deserialize as
        /// null if the reply element is absent.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiLicenzaPaghe", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LicenzePaghe LeggiLicenzaPaghe(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiLicenzaPaghe", ReplyAction="*")]
        System.Threading.Tasks.Task<LicenzePaghe> LeggiLicenzaPagheAsync(int licenzauso);
        
        /// <summary>
        /// Five positional values, two of them ints and one a DateTime. XmlSerializer writes
        /// datainvio as xs:dateTime according to its Kind: Utc gets a Z suffix, Local gets the
        /// machine's offset, and Unspecified gets no zone. The same instant can therefore reach the
        /// server as different text.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InviaCedoliniAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InviaCedoliniAnno(int licenzauso, string database, int anno, int numerocedolini, System.DateTime datainvio);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InviaCedoliniAnno", ReplyAction="*")]
        System.Threading.Tasks.Task InviaCedoliniAnnoAsync(int licenzauso, string database, int anno, int numerocedolini, System.DateTime datainvio);
        
        /// <summary>
        /// The datainvio here goes through the same DateTime handling as in InviaCedoliniAnno. Pass
        /// values of the same Kind to both operations if they are meant to line up.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaUltimoInvioLicenzaPaghe", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AggiornaUltimoInvioLicenzaPaghe(int licenzauso, System.DateTime datainvio);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaUltimoInvioLicenzaPaghe", ReplyAction="*")]
        System.Threading.Tasks.Task AggiornaUltimoInvioLicenzaPagheAsync(int licenzauso, System.DateTime datainvio);
        
        /// <summary>
        /// Sends one LicenzePagheTravasi and returns a bool. A failure on the server surfaces as an
        /// exception, separately from a false result.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertLicenzePagheTravasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool InsertLicenzePagheTravasi(LicenzePagheTravasi dati);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertLicenzePagheTravasi", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> InsertLicenzePagheTravasiAsync(LicenzePagheTravasi dati);
        
        /// <summary>
        /// Returns an array of the same LicenzePagheTravasi type the insert above sends, selected
        /// by int licence number. Expect null as well as empty.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiLicenzePagheTravasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        LicenzePagheTravasi[] LeggiLicenzePagheTravasi(int licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LeggiLicenzePagheTravasi", ReplyAction="*")]
        System.Threading.Tasks.Task<LicenzePagheTravasi[]> LeggiLicenzePagheTravasiAsync(int licenzauso);
        
        /// <summary>
        /// Takes only an int id. Whatever date it writes comes from the server, since no date
        /// travels in the request.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaDataLicenzePagheTravasi", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AggiornaDataLicenzePagheTravasi(int id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaDataLicenzePagheTravasi", ReplyAction="*")]
        System.Threading.Tasks.Task AggiornaDataLicenzePagheTravasiAsync(int id);
        
        /// <summary>
        /// Takes a folder-like string and returns a string array. An empty or null cartella is sent
        /// as is; the contract does not check it.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetElencoFiles", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string[] GetElencoFiles(string cartella);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetElencoFiles", ReplyAction="*")]
        System.Threading.Tasks.Task<string[]> GetElencoFilesAsync(string cartella);
        
        /// <summary>
        /// Both inputs and the result are plain strings with no structure enforced by the contract.
        /// Any format rule on LicenzaUso, Seriale or the returned text lives on the server.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AttivazioneSoftware", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string AttivazioneSoftware(string LicenzaUso, string Seriale);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AttivazioneSoftware", ReplyAction="*")]
        System.Threading.Tasks.Task<string> AttivazioneSoftwareAsync(string LicenzaUso, string Seriale);
        
        /// <summary>
        /// Same signature as AttivazioneSoftware, but a distinct Action. The server tells the two
        /// apart by that URI alone, so calling the wrong member gives no compile error.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AttivazioneSoftwareCloud", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string AttivazioneSoftwareCloud(string LicenzaUso, string Seriale);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AttivazioneSoftwareCloud", ReplyAction="*")]
        System.Threading.Tasks.Task<string> AttivazioneSoftwareCloudAsync(string LicenzaUso, string Seriale);
        
        /// <summary>
        /// Date and time go as separate values: DataCorrente as xs:dateTime, which still carries
        /// its own time part, and OraCorrente as free text. TipoCorrente is a byte and maps to
        /// xs:unsignedByte, so only 0 to 255 fits.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AttivazioneModulistica", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string AttivazioneModulistica(string LicenzaUso, string Seriale, System.DateTime DataCorrente, string OraCorrente, byte TipoCorrente, int QuantitaCorrente);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AttivazioneModulistica", ReplyAction="*")]
        System.Threading.Tasks.Task<string> AttivazioneModulisticaAsync(string LicenzaUso, string Seriale, System.DateTime DataCorrente, string OraCorrente, byte TipoCorrente, int QuantitaCorrente);
        
        /// <summary>
        /// Uses the same two string inputs as AttivazioneSoftware but returns a structured
        /// Attivazione instead of a string. The object may deserialize as null.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ScaricaAttivazioneSoftware", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Attivazione ScaricaAttivazioneSoftware(string LicenzaUso, string Seriale);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ScaricaAttivazioneSoftware", ReplyAction="*")]
        System.Threading.Tasks.Task<Attivazione> ScaricaAttivazioneSoftwareAsync(string LicenzaUso, string Seriale);
        
        /// <summary>
        /// Uses the request and response wrapper style, so arguments go through
        /// SincronizzaDatiClentiRequest instead of parameters. The Action URI carries the operation
        /// name exactly as spelled here.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiClenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        SincronizzaDatiClentiResponse SincronizzaDatiClenti(SincronizzaDatiClentiRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiClenti", ReplyAction="*")]
        System.Threading.Tasks.Task<SincronizzaDatiClentiResponse> SincronizzaDatiClentiAsync(SincronizzaDatiClentiRequest request);
        
        /// <summary>
        /// Takes the same three inputs as ElencaAggiornamentiCliente below. Here the licence is an
        /// int while release and tipo are strings, and the result is a single bool.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/RegistraAggiornamentiCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool RegistraAggiornamentiCliente(int LicenzaUso, string release, string tipo);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/RegistraAggiornamentiCliente", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> RegistraAggiornamentiClienteAsync(int LicenzaUso, string release, string tipo);
        
        /// <summary>
        /// Same three inputs as the registration call above, but returns an array of
        /// AggiornamentiWeb records. Expect null as well as empty.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencaAggiornamentiCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        AggiornamentiWeb[] ElencaAggiornamentiCliente(int LicenzaUso, string release, string tipo);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencaAggiornamentiCliente", ReplyAction="*")]
        System.Threading.Tasks.Task<AggiornamentiWeb[]> ElencaAggiornamentiClienteAsync(int LicenzaUso, string release, string tipo);
        
        /// <summary>
        /// Combines an int licence, an int module id, a DateTime that is subject to Kind-dependent
        /// serialization, and an Endpoint string. A fault and a false result are separate outcomes.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiClentiModuli", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiClentiModuli(int LicenzaUso, int IdModulo, System.DateTime DataScadenza, string Endpoint);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiClentiModuli", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiClentiModuliAsync(int LicenzaUso, int IdModulo, System.DateTime DataScadenza, string Endpoint);
        
        /// <summary>
        /// Takes no input, so its target is chosen entirely on the server. The bool is the only
        /// success signal apart from a fault.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDati", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool AzzeraDati();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDati", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> AzzeraDatiAsync();
        
        /// <summary>
        /// Returns one AttivazioniWeb object with no input. CancellaAttivazioni below takes an int
        /// id, but the contract does not say whether that id comes from this result.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ScaricaAttivazioni", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        AttivazioniWeb ScaricaAttivazioni();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ScaricaAttivazioni", ReplyAction="*")]
        System.Threading.Tasks.Task<AttivazioniWeb> ScaricaAttivazioniAsync();
        
        /// <summary>
        /// Takes a single int id and returns a bool. An id the server does not know may simply
        /// yield false, or a fault; the contract does not say which.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaAttivazioni", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool CancellaAttivazioni(int id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaAttivazioni", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> CancellaAttivazioniAsync(int id);
        
        /// <summary>
        /// Five positional bools. Each travels as its own element named after its parameter, so the
        /// names, not the order, tell the server which is which. Mixing up the order at a call site
        /// still compiles.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDatiSito", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool AzzeraDatiSito(bool swAggiornamenti, bool swFaq, bool swNews, bool swUtility, bool swContratti);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDatiSito", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> AzzeraDatiSitoAsync(bool swAggiornamenti, bool swFaq, bool swNews, bool swUtility, bool swContratti);
        
        /// <summary>
        /// Sends an int and a string and returns a bool. This starts a run of site operations that
        /// all report through a bool result.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiSezioni", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiSezioni(int identifica, string raggruppam);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiSezioni", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiSezioniAsync(int identifica, string raggruppam);
        
        /// <summary>
        /// Seven positional values: four strings, an int, another int, and a DateTime with the
        /// usual Kind-dependent encoding. Adjacent strings such as nomefile, notefile and
        /// descrizion are easy to swap unnoticed.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiAggiornamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiAggiornamenti(int identifica, string release, System.DateTime dataaggior, string nomefile, string notefile, string descrizion, int modulo);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiAggiornamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiAggiornamentiAsync(int identifica, string release, System.DateTime dataaggior, string nomefile, string notefile, string descrizion, int modulo);
        
        /// <summary>
        /// Takes one int id and returns a bool. The id is a different key from the identifica used
        /// by SincronizzaDatiAggiornamenti above, unless the server treats them alike.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDatiAggiornamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool AzzeraDatiAggiornamento(int idaggiornamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDatiAggiornamento", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> AzzeraDatiAggiornamentoAsync(int idaggiornamento);
        
        /// <summary>
        /// Sends one FAQ entry as five separate values instead of the Faq type that ElencaDatiFaq
        /// returns, so the two shapes must be kept in step by hand.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiFaq", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiFaq(int Id, System.DateTime Data, string Titolo, string Contenuto, string Aree);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiFaq", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiFaqAsync(int Id, System.DateTime Data, string Titolo, string Contenuto, string Aree);
        
        /// <summary>
        /// Deletion by int Id returns void, so a missing Id cannot be told from success unless the
        /// server raises a fault.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaDatiFaq", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void CancellaDatiFaq(int Id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/CancellaDatiFaq", ReplyAction="*")]
        System.Threading.Tasks.Task CancellaDatiFaqAsync(int Id);
        
        /// <summary>
        /// Returns Faq records with no filter. The whole list comes back in a single message, so
        /// its size is bounded only by the binding's message limits.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencaDatiFaq", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Faq[] ElencaDatiFaq();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencaDatiFaq", ReplyAction="*")]
        System.Threading.Tasks.Task<Faq[]> ElencaDatiFaqAsync();
        
        /// <summary>
        /// Pairs an int key with a DateTime and two strings. DataNews follows XmlSerializer's Kind
        /// rules, like every other DateTime here.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiNews", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiNews(int identifica, System.DateTime DataNews, string Descrizion, string Filenews);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiNews", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiNewsAsync(int identifica, System.DateTime DataNews, string Descrizion, string Filenews);
        
        /// <summary>
        /// All four inputs are strings, so argument order is the only guard against mixing
        /// Nomefile, Descrizion, Percicon and Perclink.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiUtility", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiUtility(string Nomefile, string Descrizion, string Percicon, string Perclink);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiUtility", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiUtilityAsync(string Nomefile, string Descrizion, string Percicon, string Perclink);
        
        /// <summary>
        /// Sends an int code and a description. The result is a bool.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiContratti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiContratti(int Codice, string Descrizion);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiContratti", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiContrattiAsync(int Codice, string Descrizion);
        
        /// <summary>
        /// Two int parameters again, so swapping Cliente and Contratto compiles and sends the wrong
        /// values under each element name.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiContrattiClienti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiContrattiClienti(int Cliente, int Contratto);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiContrattiClienti", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiContrattiClientiAsync(int Cliente, int Contratto);
        
        /// <summary>
        /// Returns a string with no input. Its content and format are defined by the server.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/UltimoComandoEseguito", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string UltimoComandoEseguito();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/UltimoComandoEseguito", ReplyAction="*")]
        System.Threading.Tasks.Task<string> UltimoComandoEseguitoAsync();
        
        /// <summary>
        /// Takes a login string and returns an int. A login that matches nothing yields whatever
        /// int the server chooses, since the contract has no nullable result.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LicenzaDaLogin", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int LicenzaDaLogin(string loginsito);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/LicenzaDaLogin", ReplyAction="*")]
        System.Threading.Tasks.Task<int> LicenzaDaLoginAsync(string loginsito);
        
        /// <summary>
        /// The DateTime Data leads the parameter list here, followed by an int and two strings.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiScadenze", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool SincronizzaDatiScadenze(System.DateTime Data, int Contratto, string Fonte, string Note);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/SincronizzaDatiScadenze", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> SincronizzaDatiScadenzeAsync(System.DateTime Data, int Contratto, string Fonte, string Note);
        
        /// <summary>
        /// This and the next two operations take the identical triple: a string LicenzaUso, an int
        /// Sezione and a string Versione. This one answers with a bool only.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/VerificaAggiornamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        bool VerificaAggiornamenti(string LicenzaUso, int Sezione, string Versione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/VerificaAggiornamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<bool> VerificaAggiornamentiAsync(string LicenzaUso, int Sezione, string Versione);
        
        /// <summary>
        /// Same inputs as VerificaAggiornamenti, but the result is an ArrayOfXElement, meaning raw
        /// XML elements the caller has to parse. The schema of those elements is not fixed by this
        /// contract.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencoAggiornamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        ArrayOfXElement ElencoAggiornamenti(string LicenzaUso, int Sezione, string Versione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencoAggiornamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<ArrayOfXElement> ElencoAggiornamentiAsync(string LicenzaUso, int Sezione, string Versione);
        
        /// <summary>
        /// Takes the licence as a string and returns nothing. Success can only be inferred from the
        /// absence of a fault.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDatiCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AzzeraDatiCliente(string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraDatiCliente", ReplyAction="*")]
        System.Threading.Tasks.Task AzzeraDatiClienteAsync(string licenzauso);
        
        /// <summary>
        /// Same inputs as the two operations above, but the result is typed as an Aggiornamenti
        /// array. No manual XML parsing is needed.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencoRelease", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Aggiornamenti[] ElencoRelease(string LicenzaUso, int Sezione, string Versione);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ElencoRelease", ReplyAction="*")]
        System.Threading.Tasks.Task<Aggiornamenti[]> ElencoReleaseAsync(string LicenzaUso, int Sezione, string Versione);
        
        /// <summary>
        /// Returns a string array with no input. Its entries have no structure beyond what the
        /// server writes into each string.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/RecuperoDatiFtp", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string[] RecuperoDatiFtp();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/RecuperoDatiFtp", ReplyAction="*")]
        System.Threading.Tasks.Task<string[]> RecuperoDatiFtpAsync();
        
        /// <summary>
        /// The string licence selects a single DatiApp object, which may deserialize as null.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetDatiLoginApp", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiApp GetDatiLoginApp(string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetDatiLoginApp", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiApp> GetDatiLoginAppAsync(string licenzauso);
        
        /// <summary>
        /// Returns an FE array for one string licence. GetListaFE below returns the same type with
        /// no filter.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FE[] GetFE(string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFE", ReplyAction="*")]
        System.Threading.Tasks.Task<FE[]> GetFEAsync(string licenzauso);
        
        /// <summary>
        /// Returns FE records without any selecting input. It is the unfiltered counterpart of
        /// GetFE.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FE[] GetListaFE();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFE", ReplyAction="*")]
        System.Threading.Tasks.Task<FE[]> GetListaFEAsync();
        
        /// <summary>
        /// Wrapper style again: the values go inside PutFERequest and the result comes back in
        /// PutFEResponse.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        PutFEResponse PutFE(PutFERequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFE", ReplyAction="*")]
        System.Threading.Tasks.Task<PutFEResponse> PutFEAsync(PutFERequest request);
        
        /// <summary>
        /// Takes only an int Id. Any date it records is produced server-side.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEData", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void PutFEData(int Id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEData", ReplyAction="*")]
        System.Threading.Tasks.Task PutFEDataAsync(int Id);
        
        /// <summary>
        /// Takes an int Id and returns void. The FE, FEAnno, 2025 and EI operations that follow all
        /// key by int.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraFE", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AzzeraFE(int Id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraFE", ReplyAction="*")]
        System.Threading.Tasks.Task AzzeraFEAsync(int Id);
        
        /// <summary>
        /// Returns FEAnno records for an int idfe. It shares its signature with the next two
        /// operations, and they differ only in Action, so the server alone decides which data set
        /// each one reads.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFEAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FEAnno[] GetFEAnno(int idfe);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFEAnno", ReplyAction="*")]
        System.Threading.Tasks.Task<FEAnno[]> GetFEAnnoAsync(int idfe);
        
        /// <summary>
        /// Same inputs and result type as GetFEAnno. Only the Action URI distinguishes them.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFEAnno2025", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FEAnno[] GetFEAnno2025(int idfe);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFEAnno2025", ReplyAction="*")]
        System.Threading.Tasks.Task<FEAnno[]> GetFEAnno2025Async(int idfe);
        
        /// <summary>
        /// A third member with the GetFEAnno signature. Choosing the wrong one of the three
        /// compiles silently.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFEAnnoEI", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FEAnno[] GetFEAnnoEI(int idfe);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetFEAnnoEI", ReplyAction="*")]
        System.Threading.Tasks.Task<FEAnno[]> GetFEAnnoEIAsync(int idfe);
        
        /// <summary>
        /// Unfiltered list of FEAnno. Like its two variants below, it differs from them only by
        /// Action.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFEAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FEAnno[] GetListaFEAnno();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFEAnno", ReplyAction="*")]
        System.Threading.Tasks.Task<FEAnno[]> GetListaFEAnnoAsync();
        
        /// <summary>
        /// Same shape as GetListaFEAnno, sent under its own Action.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFEAnno2025", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FEAnno[] GetListaFEAnno2025();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFEAnno2025", ReplyAction="*")]
        System.Threading.Tasks.Task<FEAnno[]> GetListaFEAnno2025Async();
        
        /// <summary>
        /// Same shape as GetListaFEAnno, sent under its own Action.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFEAnnoEI", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        FEAnno[] GetListaFEAnnoEI();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaFEAnnoEI", ReplyAction="*")]
        System.Threading.Tasks.Task<FEAnno[]> GetListaFEAnnoEIAsync();
        
        /// <summary>
        /// Takes a user string and an int year and returns an int. An unmatched pair yields
        /// whatever int the server returns, because the result cannot be null.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetAttivazioneFEAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int GetAttivazioneFEAnno(string utente, int esercizio);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetAttivazioneFEAnno", ReplyAction="*")]
        System.Threading.Tasks.Task<int> GetAttivazioneFEAnnoAsync(string utente, int esercizio);
        
        /// <summary>
        /// Wrapper-style write for FEAnno. Each of the three Put variants has its own request and
        /// response types, so they are not interchangeable at compile time.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        PutFEAnnoResponse PutFEAnno(PutFEAnnoRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEAnno", ReplyAction="*")]
        System.Threading.Tasks.Task<PutFEAnnoResponse> PutFEAnnoAsync(PutFEAnnoRequest request);
        
        /// <summary>
        /// The 2025 write variant with its own PutFEAnno2025Request and PutFEAnno2025Response
        /// types.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEAnno2025", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        PutFEAnno2025Response PutFEAnno2025(PutFEAnno2025Request request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEAnno2025", ReplyAction="*")]
        System.Threading.Tasks.Task<PutFEAnno2025Response> PutFEAnno2025Async(PutFEAnno2025Request request);
        
        /// <summary>
        /// The EI write variant with its own PutFEAnnoEIRequest and PutFEAnnoEIResponse types.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEAnnoEI", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        PutFEAnnoEIResponse PutFEAnnoEI(PutFEAnnoEIRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutFEAnnoEI", ReplyAction="*")]
        System.Threading.Tasks.Task<PutFEAnnoEIResponse> PutFEAnnoEIAsync(PutFEAnnoEIRequest request);
        
        /// <summary>
        /// Takes an int Id and returns void, matching AzzeraFE but under a separate Action.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraFEAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AzzeraFEAnno(int Id);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AzzeraFEAnno", ReplyAction="*")]
        System.Threading.Tasks.Task AzzeraFEAnnoAsync(int Id);
        
        /// <summary>
        /// Wrapper-style insert. InsertEndPointClass below takes an EndPointApp object directly, so
        /// there are two distinct routes for sending endpoint data.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertEndPoint", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        InsertEndPointResponse InsertEndPoint(InsertEndPointRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertEndPoint", ReplyAction="*")]
        System.Threading.Tasks.Task<InsertEndPointResponse> InsertEndPointAsync(InsertEndPointRequest request);
        
        /// <summary>
        /// Sends a whole EndPointApp object as a single parameter and returns nothing.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertEndPointClass", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InsertEndPointClass(EndPointApp endpoint);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertEndPointClass", ReplyAction="*")]
        System.Threading.Tasks.Task InsertEndPointClassAsync(EndPointApp endpoint);
        
        /// <summary>
        /// Read counterpart in wrapper style. The inputs live in GetEndpointAppRequest and the data
        /// in GetEndpointAppResponse.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetEndpointApp", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        GetEndpointAppResponse GetEndpointApp(GetEndpointAppRequest request);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetEndpointApp", ReplyAction="*")]
        System.Threading.Tasks.Task<GetEndpointAppResponse> GetEndpointAppAsync(GetEndpointAppRequest request);
        
        /// <summary>
        /// Returns a string for an int licence. An unknown licence may come back as null or empty
        /// text.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/IntestazioneLicenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        string IntestazioneLicenza(int LicenzaUso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/IntestazioneLicenza", ReplyAction="*")]
        System.Threading.Tasks.Task<string> IntestazioneLicenzaAsync(int LicenzaUso);
        
        /// <summary>
        /// Sends one InfoUtente object. InsertInfoCliente64 below takes the same object plus a
        /// bool, under a different Action.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertInfoCliente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InsertInfoCliente(InfoUtente info);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertInfoCliente", ReplyAction="*")]
        System.Threading.Tasks.Task InsertInfoClienteAsync(InfoUtente info);
        
        /// <summary>
        /// Adds the is64 flag to the same InfoUtente payload. Because the Action differs, the
        /// server handles it as a separate operation, not as an overload.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertInfoCliente64", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InsertInfoCliente64(InfoUtente info, bool is64);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertInfoCliente64", ReplyAction="*")]
        System.Threading.Tasks.Task InsertInfoCliente64Async(InfoUtente info, bool is64);
        
        /// <summary>
        /// Sends a whole DatiCollegamento array in one message. A null array and an empty array
        /// serialize differently.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertDatiCollegamento", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void InsertDatiCollegamento(DatiCollegamento[] listacollegamento);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/InsertDatiCollegamento", ReplyAction="*")]
        System.Threading.Tasks.Task InsertDatiCollegamentoAsync(DatiCollegamento[] listacollegamento);
        
        /// <summary>
        /// Returns all DatiCollegamento records with no filter. This is the same element type
        /// InsertDatiCollegamento sends.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaCollegamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiCollegamento[] GetListaCollegamenti();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetListaCollegamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiCollegamento[]> GetListaCollegamentiAsync();
        
        /// <summary>
        /// Filters DatiCollegamento by a string licence and an int year.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetCollegamenti", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        DatiCollegamento[] GetCollegamenti(string licenzauso, int esercizio);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetCollegamenti", ReplyAction="*")]
        System.Threading.Tasks.Task<DatiCollegamento[]> GetCollegamentiAsync(string licenzauso, int esercizio);
        
        /// <summary>
        /// Three string values: tipo, oggetto and testo. Nothing in the contract checks their
        /// content.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutNotifiche", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void PutNotifiche(string tipo, string oggetto, string testo);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutNotifiche", ReplyAction="*")]
        System.Threading.Tasks.Task PutNotificheAsync(string tipo, string oggetto, string testo);
        
        /// <summary>
        /// Takes an int ultimoid and returns a Notifiche array. Expect null as well as empty.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetNotifiche", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Notifiche[] GetNotifiche(int ultimoid);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetNotifiche", ReplyAction="*")]
        System.Threading.Tasks.Task<Notifiche[]> GetNotificheAsync(int ultimoid);
        
        /// <summary>
        /// Same three strings as PutNotifiche plus a trailing string licence. Note that the licence
        /// comes last here but second in GetNotificheLicenza.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutNotificheLicenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void PutNotificheLicenza(string tipo, string oggetto, string testo, string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/PutNotificheLicenza", ReplyAction="*")]
        System.Threading.Tasks.Task PutNotificheLicenzaAsync(string tipo, string oggetto, string testo, string licenzauso);
        
        /// <summary>
        /// The int comes first and the string licence second, the reverse of how
        /// PutNotificheLicenza places its licence. The types differ, so a swap does not compile.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetNotificheLicenza", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        Notifiche[] GetNotificheLicenza(int ultimoid, string licenzauso);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetNotificheLicenza", ReplyAction="*")]
        System.Threading.Tasks.Task<Notifiche[]> GetNotificheLicenzaAsync(int ultimoid, string licenzauso);
        
        /// <summary>
        /// Returns a single int with no input.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetUltimaNotifica", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int GetUltimaNotifica();
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetUltimaNotifica", ReplyAction="*")]
        System.Threading.Tasks.Task<int> GetUltimaNotificaAsync();
        
        /// <summary>
        /// Sends a licence, a year and a ModuliAnno array, the same element type ScaricaModuliAnno
        /// returns. A downloaded list can be edited and sent back.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaModuliAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AggiornaModuliAnno(int licenzauso, int anno, ModuliAnno[] lista);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaModuliAnno", ReplyAction="*")]
        System.Threading.Tasks.Task AggiornaModuliAnnoAsync(int licenzauso, int anno, ModuliAnno[] lista);
        
        /// <summary>
        /// Returns an int array for a year. Expect null as well as empty.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetLicenzeAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        int[] GetLicenzeAnno(int anno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/GetLicenzeAnno", ReplyAction="*")]
        System.Threading.Tasks.Task<int[]> GetLicenzeAnnoAsync(int anno);
        
        /// <summary>
        /// Returns the ModuliAnno list for one licence and year. Its element type is the one
        /// AggiornaModuliAnno and RicalcoloModuliAnno accept.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ScaricaModuliAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        ModuliAnno[] ScaricaModuliAnno(int licenzauso, int anno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/ScaricaModuliAnno", ReplyAction="*")]
        System.Threading.Tasks.Task<ModuliAnno[]> ScaricaModuliAnnoAsync(int licenzauso, int anno);
        
        /// <summary>
        /// Same two-int signature as CancellaRiattivazioneAnno. Only the Action tells the server
        /// which of the two it is receiving, and both parameters are ints, so their order at the
        /// call site needs care.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaRiattivazioneAnno", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        void AggiornaRiattivazioneAnno(int licenzauso, int anno);
        
        [System.ServiceModel.OperationContractAttribute(Action="http://www.dalvonor.com/ws/AggiornaRiattivazioneAnno", ReplyAction="*")]
        System.Threading.Tasks.Task AggiornaRiattivazioneAnnoAsync(int licenzauso, int anno);
    }
}
