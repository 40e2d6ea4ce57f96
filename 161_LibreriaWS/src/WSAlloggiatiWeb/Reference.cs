namespace LibreriaWS.WSAlloggiatiWeb {
    using System.Runtime.Serialization;
    using System;
    
    
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="Esito", Namespace="AlloggiatiService/Service_types")]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(EsitoOperazioneServizio))]
    public partial class Esito : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private ErroreServizio[] ErroreField;
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public ErroreServizio[] Errore {
            get {
                return this.ErroreField;
            }
            set {
                this.ErroreField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="ErroreServizio", Namespace="AlloggiatiService/Service_types")]
    public partial class ErroreServizio : object, System.Runtime.Serialization.IExtensibleDataObject {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private int ErrCodeField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string ErrDescField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string ErrDettField;
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public int ErrCode {
            get {
                return this.ErrCodeField;
            }
            set {
                this.ErrCodeField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string ErrDesc {
            get {
                return this.ErrDescField;
            }
            set {
                this.ErrDescField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string ErrDett {
            get {
                return this.ErrDettField;
            }
            set {
                this.ErrDettField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="ElencoSchedineEsito", Namespace="AlloggiatiService/Service_types")]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(ElencoSchedineEsitoElencoSchedine[]))]
    public partial class ElencoSchedineEsito : Esito {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private ElencoSchedineEsitoElencoSchedine[] ElencoSchedineField;
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public new System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public ElencoSchedineEsitoElencoSchedine[] ElencoSchedine {
            get {
                return this.ElencoSchedineField;
            }
            set {
                this.ElencoSchedineField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(AnonymousType=true, Namespace="AlloggiatiService/Service_types")]
    public partial class ElencoSchedineEsitoElencoSchedine {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string NomeFile;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public Esito Esito;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="EsitoOperazioneServizio", Namespace="AlloggiatiService/Service_types")]
    [System.Xml.Serialization.XmlIncludeAttribute(typeof(TokenInfo))]
    public partial class EsitoOperazioneServizio : Esito {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public new System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="TokenInfo", Namespace="AlloggiatiService/Service_types")]
    public partial class TokenInfo : EsitoOperazioneServizio {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string TokenField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private System.DateTime? ValidoFinoAlField;
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public new System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string token {
            get {
                return this.TokenField;
            }
            set {
                this.TokenField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public System.DateTime ValidoFinoAl {
            get {
                return this.ValidoFinoAlField.GetValueOrDefault();
            }
            set {
                this.ValidoFinoAlField = value;
            }
        }
        
        [global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
        [global::System.ComponentModel.BrowsableAttribute(false)]
        [global::System.Xml.Serialization.XmlIgnoreAttribute()]
        [global::System.Xml.Serialization.SoapIgnoreAttribute()]
        public bool ValidoFinoAlSpecified {
            get {
                return this.ValidoFinoAlField.HasValue;
            }
            set {
                if ((value == false)) {
                    this.ValidoFinoAlField = default(System.Nullable<System.DateTime>);
                }
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Runtime.Serialization.DataContractAttribute(Name="ErroreAggiungiAppartamento", Namespace="AlloggiatiService/Service_types")]
    public partial class ErroreAggiungiAppartamento : EsitoOperazioneServizio {
        
        [System.NonSerializedAttribute()]
        private System.Runtime.Serialization.ExtensionDataObject extensionDataField;
        
        [global::System.ComponentModel.BrowsableAttribute(false)]
        public new System.Runtime.Serialization.ExtensionDataObject ExtensionData {
            get {
                return this.extensionDataField;
            }
            set {
                this.extensionDataField = value;
            }
        }
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GenerateTokenRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string Password;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public string WsKey;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public EsitoOperazioneServizio result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GenerateTokenResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public EsitoOperazioneServizio result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public TokenInfo GenerateTokenResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class Authentication_TestRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class Authentication_TestResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio Authentication_TestResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class TestRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public ArrayOfString ElencoSchedine;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ElencoSchedineEsito result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "9.0.8.47")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="AlloggiatiService/Service_types")]
    public partial class ArrayOfString {
        
        [System.Xml.Serialization.XmlElementAttribute("string", IsNullable=true)]
        public string[] Items;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class TestResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public ElencoSchedineEsito result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio TestResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_TestRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public ArrayOfString ElencoSchedine;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public int IdAppartamento;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ElencoSchedineEsito result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_TestResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public ElencoSchedineEsito result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio GestioneAppartamenti_TestResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_FileUnico_TestRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public ArrayOfString ElencoSchedine;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ElencoSchedineEsito result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_FileUnico_TestResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public ElencoSchedineEsito result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio GestioneAppartamenti_FileUnico_TestResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class SendRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public ArrayOfString ElencoSchedine;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ElencoSchedineEsito result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class SendResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public ElencoSchedineEsito result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio SendResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_SendRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public ArrayOfString ElencoSchedine;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public int IdAppartamento;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ElencoSchedineEsito result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_SendResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public ElencoSchedineEsito result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio GestioneAppartamenti_SendResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_FileUnico_SendRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public ArrayOfString ElencoSchedine;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ElencoSchedineEsito result;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_FileUnico_SendResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public ElencoSchedineEsito result;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio GestioneAppartamenti_FileUnico_SendResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class TabellaRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public TipoTabella tipo;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public string CSV;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class TabellaResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string CSV;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio TabellaResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class RicevutaRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public System.DateTime Data;
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public byte[] PDF;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class RicevutaResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public byte[] PDF;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio RicevutaResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_AggiungiAppartamentoRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=2)]
        public string Descrizione;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=3)]
        public string ComuneCodice;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=4)]
        public string Indirizzo;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=5)]
        public string Proprietario;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_AggiungiAppartamentoResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio GestioneAppartamenti_AggiungiAppartamentoResult;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_DisabilitaAppartamentoRequestBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public string Utente;
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=1)]
        public string token;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public int IdAppartamento;
    }
    
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml.Serialization", "9.0.8.47")]
    [System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
    public partial class GestioneAppartamenti_DisabilitaAppartamentoResponseBody {
        
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=0)]
        public EsitoOperazioneServizio GestioneAppartamenti_DisabilitaAppartamentoResult;
    }
}
