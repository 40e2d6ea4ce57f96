namespace LibreriaWS.WSAttivazioni {
    public partial class Aggiornamenti {
        
        private int idField;
        
        private System.DateTime dataRilascioField;
        
        private string nomeFileField;
        
        private string noteFileField;
        
        private bool selezionatoField;
        
        private System.Nullable<bool> swScaricatoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public System.DateTime DataRilascio {
            get {
                return this.dataRilascioField;
            }
            set {
                this.dataRilascioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public string NomeFile {
            get {
                return this.nomeFileField;
            }
            set {
                this.nomeFileField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public string NoteFile {
            get {
                return this.noteFileField;
            }
            set {
                this.noteFileField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public bool Selezionato {
            get {
                return this.selezionatoField;
            }
            set {
                this.selezionatoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=11)]
        public System.Nullable<bool> swScaricato {
            get {
                return this.swScaricatoField;
            }
            set {
                this.swScaricatoField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public partial class Faq {
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public class AttivazioniWeb {
        
        private int idField;
        
        private int licenzaUsoField;
        
        private System.DateTime dataEffettuazioneField;
        
        private short tipoField;
        
        private int quantitaField;
        
        private string serialeField;
        
        private string codiceField;
        
        private string dateModuliField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime DataEffettuazione {
            get {
                return this.dataEffettuazioneField;
            }
            set {
                this.dataEffettuazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public short Tipo {
            get {
                return this.tipoField;
            }
            set {
                this.tipoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public int Quantita {
            get {
                return this.quantitaField;
            }
            set {
                this.quantitaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string Seriale {
            get {
                return this.serialeField;
            }
            set {
                this.serialeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string Codice {
            get {
                return this.codiceField;
            }
            set {
                this.codiceField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string DateModuli {
            get {
                return this.dateModuliField;
            }
            set {
                this.dateModuliField = value;
            }
        }
    }
    
    public partial class AggiornamentiWeb {
        
        private int licenzaUsoField;
        
        private System.DateTime dataEffettuazioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public System.DateTime DataEffettuazione {
            get {
                return this.dataEffettuazioneField;
            }
            set {
                this.dataEffettuazioneField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public class Attivazione {
        
        private string licenzaUsoField;
        
        private string ragionprineVaneField;
        
        private int nrPostazioniField;
        
        private string serialeField;
        
        private System.Nullable<bool> swCloudField;
        
        private int[] listaModuliField;
        
        private string codiceField;
        
        private string erroreField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public int NrPostazioni {
            get {
                return this.nrPostazioniField;
            }
            set {
                this.nrPostazioniField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string Seriale {
            get {
                return this.serialeField;
            }
            set {
                this.serialeField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=4)]
        public System.Nullable<bool> swCloud {
            get {
                return this.swCloudField;
            }
            set {
                this.swCloudField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=5)]
        public int[] ListaModuli {
            get {
                return this.listaModuliField;
            }
            set {
                this.listaModuliField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string Codice {
            get {
                return this.codiceField;
            }
            set {
                this.codiceField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string Errore {
            get {
                return this.erroreField;
            }
            set {
                this.erroreField = value;
            }
        }
    }
    
    public partial class LicenzePagheTravasi {
        
        private int licenzaUsoField;
        
        private string nomeDatabaseField;
        
        private int codiceAziendaField;
        
        private int meseField;
        
        private int annoField;
        
        private System.Nullable<System.DateTime> dataOraAttivazioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public int LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string NomeDatabase {
            get {
                return this.nomeDatabaseField;
            }
            set {
                this.nomeDatabaseField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public int CodiceAzienda {
            get {
                return this.codiceAziendaField;
            }
            set {
                this.codiceAziendaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public int Mese {
            get {
                return this.meseField;
            }
            set {
                this.meseField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public int Anno {
            get {
                return this.annoField;
            }
            set {
                this.annoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=11)]
        public System.Nullable<System.DateTime> DataOraAttivazione {
            get {
                return this.dataOraAttivazioneField;
            }
            set {
                this.dataOraAttivazioneField = value;
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://ws.vendor.example/ws")]
    public class LicenzePaghe {
        
        private int idField;
        
        private int licenzaUsoField;
        
        private System.Nullable<System.DateTime> ultimoInvioField;
        
        private string partitaIVAField;
        
        private string ragionprineVaneField;
        
        private string[] databaseEsclusiField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public int Id {
            get {
                return this.idField;
            }
            set {
                this.idField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public int LicenzaUso {
            get {
                return this.licenzaUsoField;
            }
            set {
                this.licenzaUsoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public System.Nullable<System.DateTime> UltimoInvio {
            get {
                return this.ultimoInvioField;
            }
            set {
                this.ultimoInvioField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string PartitaIVA {
            get {
                return this.partitaIVAField;
            }
            set {
                this.partitaIVAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlArrayAttribute(Order=5)]
        public string[] DatabaseEsclusi {
            get {
                return this.databaseEsclusiField;
            }
            set {
                this.databaseEsclusiField = value;
            }
        }
    }
    
    public partial class DatiFormule {
        
        private System.DateTime dataField;
        
        private string fileAllegatoField;
        
        private string fileSecondarioField;
        
        private System.Nullable<int> licenzaUsoField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public System.DateTime Data {
            get {
                return this.dataField;
            }
            set {
                this.dataField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string FileAllegato {
            get {
                return this.fileAllegatoField;
            }
            set {
                this.fileAllegatoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string FileSecondario {
            get {
                return this.fileSecondarioField;
            }
            set {
                this.fileSecondarioField = value;
            }
        }
    }
    
    public partial class DatiClienteFE {
        
        private int licenzaUsoField;
        
        private int idAziendaField;
        
        private string ragionprineVaneField;
        
        private string partitaIvaField;
        
        private string codiceFiscaleField;
        
        private string indirizzoField;
        
        private string cAPField;
        
        private string localitaField;
        
        private string provinciaField;
        
        private string emailPecField;
        
        private string emailField;
        
        private string cognomeNomeRappresentanteField;
        
        private string ruoloRappresentanteField;
        
        private string telefonoRappresentanteField;
        
        private string emailRappresentanteField;
        
        private string cognomeNomeReferenteField;
        
        private string ruoloReferenteField;
        
        private string emailReferenteField;
        
        private string telefonoReferenteField;
        
        private System.Nullable<bool> swInviatoField;
        
        private System.Nullable<bool> swAttivatoField;
        
        private string registroImpresaField;
        
        private string rEAField;
        
        private System.Nullable<bool> swFattureAttiveField;
        
        private System.Nullable<bool> swFatturePassiveField;
        
        private string telefonoAziendaField;
        
        private System.Nullable<int> nrFattureField;
        
        private System.Nullable<bool> swResponsabileConservazioneField;
        
        private System.Nullable<bool> swRappresentanteLegaleField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public int IdAzienda {
            get {
                return this.idAziendaField;
            }
            set {
                this.idAziendaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public string RagionprineVane {
            get {
                return this.ragionprineVaneField;
            }
            set {
                this.ragionprineVaneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public string PartitaIva {
            get {
                return this.partitaIvaField;
            }
            set {
                this.partitaIvaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=11)]
        public string CodiceFiscale {
            get {
                return this.codiceFiscaleField;
            }
            set {
                this.codiceFiscaleField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=12)]
        public string Indirizzo {
            get {
                return this.indirizzoField;
            }
            set {
                this.indirizzoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=13)]
        public string CAP {
            get {
                return this.cAPField;
            }
            set {
                this.cAPField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=14)]
        public string Localita {
            get {
                return this.localitaField;
            }
            set {
                this.localitaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=15)]
        public string Provincia {
            get {
                return this.provinciaField;
            }
            set {
                this.provinciaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=16)]
        public string EmailPec {
            get {
                return this.emailPecField;
            }
            set {
                this.emailPecField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=17)]
        public string Email {
            get {
                return this.emailField;
            }
            set {
                this.emailField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=18)]
        public string CognomeNomeRappresentante {
            get {
                return this.cognomeNomeRappresentanteField;
            }
            set {
                this.cognomeNomeRappresentanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=19)]
        public string RuoloRappresentante {
            get {
                return this.ruoloRappresentanteField;
            }
            set {
                this.ruoloRappresentanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=20)]
        public string TelefonoRappresentante {
            get {
                return this.telefonoRappresentanteField;
            }
            set {
                this.telefonoRappresentanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=21)]
        public string EmailRappresentante {
            get {
                return this.emailRappresentanteField;
            }
            set {
                this.emailRappresentanteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=22)]
        public string CognomeNomeReferente {
            get {
                return this.cognomeNomeReferenteField;
            }
            set {
                this.cognomeNomeReferenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=23)]
        public string RuoloReferente {
            get {
                return this.ruoloReferenteField;
            }
            set {
                this.ruoloReferenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=24)]
        public string EmailReferente {
            get {
                return this.emailReferenteField;
            }
            set {
                this.emailReferenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=25)]
        public string TelefonoReferente {
            get {
                return this.telefonoReferenteField;
            }
            set {
                this.telefonoReferenteField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=26)]
        public System.Nullable<bool> swInviato {
            get {
                return this.swInviatoField;
            }
            set {
                this.swInviatoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=27)]
        public System.Nullable<bool> swAttivato {
            get {
                return this.swAttivatoField;
            }
            set {
                this.swAttivatoField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=28)]
        public string RegistroImpresa {
            get {
                return this.registroImpresaField;
            }
            set {
                this.registroImpresaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=29)]
        public string REA {
            get {
                return this.rEAField;
            }
            set {
                this.rEAField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=30)]
        public System.Nullable<bool> swFattureAttive {
            get {
                return this.swFattureAttiveField;
            }
            set {
                this.swFattureAttiveField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=31)]
        public System.Nullable<bool> swFatturePassive {
            get {
                return this.swFatturePassiveField;
            }
            set {
                this.swFatturePassiveField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=32)]
        public string TelefonoAzienda {
            get {
                return this.telefonoAziendaField;
            }
            set {
                this.telefonoAziendaField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=33)]
        public System.Nullable<int> NrFatture {
            get {
                return this.nrFattureField;
            }
            set {
                this.nrFattureField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=34)]
        public System.Nullable<bool> swResponsabileConservazione {
            get {
                return this.swResponsabileConservazioneField;
            }
            set {
                this.swResponsabileConservazioneField = value;
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=35)]
        public System.Nullable<bool> swRappresentanteLegale {
            get {
                return this.swRappresentanteLegaleField;
            }
            set {
                this.swRappresentanteLegaleField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CancellaDatiFormule", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CancellaDatiFormuleRequest {
        
        public CancellaDatiFormuleRequest() {
        }
        
        public CancellaDatiFormuleRequest(string tipo, string nome, System.Nullable<int> licenzauso) {
            this.tipo = tipo;
            this.nome = nome;
            this.licenzauso = licenzauso;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="CancellaDatiFormuleResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class CancellaDatiFormuleResponse {
        
        public CancellaDatiFormuleResponse() {
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="SincronizzaDatiClenti", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class SincronizzaDatiClentiRequest {
        
        public SincronizzaDatiClentiRequest() {
        }
        
        public SincronizzaDatiClentiRequest(
                    int LicenzaUso, 
                    string RagionprineVane, 
                    short NrPostazioni, 
                    string LoginSito, 
                    string PasswordSito, 
                    System.Nullable<int> NumeroCedoliniAnno, 
                    short LicenzaUsoRivenditore, 
                    string NumeriTelefono, 
                    System.Nullable<bool> swAssistenzaEstesa, 
                    System.Nullable<bool> swCloud, 
                    System.Nullable<int> NumeroAziendeGaeDocumenti, 
                    string descrizioneinterna, 
                    System.Nullable<System.DateTime> datascadenzacontratto) {
            this.LicenzaUso = LicenzaUso;
            this.RagionprineVane = RagionprineVane;
            this.NrPostazioni = NrPostazioni;
            this.LoginSito = LoginSito;
            this.PasswordSito = PasswordSito;
            this.NumeroCedoliniAnno = NumeroCedoliniAnno;
            this.LicenzaUsoRivenditore = LicenzaUsoRivenditore;
            this.NumeriTelefono = NumeriTelefono;
            this.swAssistenzaEstesa = swAssistenzaEstesa;
            this.swCloud = swCloud;
            this.NumeroAziendeGaeDocumenti = NumeroAziendeGaeDocumenti;
            this.descrizioneinterna = descrizioneinterna;
            this.datascadenzacontratto = datascadenzacontratto;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="SincronizzaDatiClentiResponse", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public partial class SincronizzaDatiClentiResponse {
        
        public SincronizzaDatiClentiResponse() {
        }
        
        public SincronizzaDatiClentiResponse(bool SincronizzaDatiClentiResult) {
            this.SincronizzaDatiClentiResult = SincronizzaDatiClentiResult;
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.Tools.ServiceModel.Svcutil", "8.0.0")]
    [System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)]
    [System.ServiceModel.MessageContractAttribute(WrapperName="PutFE", WrapperNamespace="http://ws.vendor.example/ws", IsWrapped=true)]
    public class PutFERequest {
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=0)]
        public int Id;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=1)]
        public int LicenzaUso;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=2)]
        public string Descrizione;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=3)]
        public string Utente;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=4)]
        public string Password;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=5)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swInvioEsteri;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=6)]
        public string Portale;
        
        [System.ServiceModel.MessageBodyMemberAttribute(Namespace="http://ws.vendor.example/ws", Order=7)]
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true)]
        public System.Nullable<bool> swEscludiContatore;
        
        public PutFERequest() {
        }
        
        public PutFERequest(
                    int Id, 
                    int LicenzaUso, 
                    string Descrizione, 
                    string Utente, 
                    string Password, 
                    System.Nullable<bool> swInvioEsteri, 
                    string Portale, 
                    System.Nullable<bool> swEscludiContatore) {
            this.Id = Id;
            this.LicenzaUso = LicenzaUso;
            this.Descrizione = Descrizione;
            this.Utente = Utente;
            this.Password = Password;
            this.swInvioEsteri = swInvioEsteri;
            this.Portale = Portale;
            this.swEscludiContatore = swEscludiContatore;
        }
    }
}
