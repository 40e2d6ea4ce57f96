/*
 * Carries the outcome of the accommodation-register service calls: EsitoOperazioneServizio holds
 * one outcome flag with an error code, description and detail, and ElencoSchedineEsito pairs a
 * count of valid records with one such outcome per record. ArrayOfString.Add grows the Items list
 * one line at a time while a file of records is being built for sending.
 */
namespace LibreriaWS.WSAlloggiatiWeb {
    using System.Runtime.Serialization;
    using System;
    
    
    public partial class EsitoOperazioneServizio {
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private bool esitoField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string ErroreCodField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string ErroreDesField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private string ErroreDettaglioField;
        
        /// <summary>
        /// IsRequired makes the serializer always write this flag and makes reading a reply that
        /// lacks it fail, so the flag is present even when it is false.
        /// </summary>
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public bool esito {
            get {
                return this.esitoField;
            }
            set {
                this.esitoField = value;
            }
        }
        
        /// <summary>
        /// With EmitDefaultValue false, an error field left null is left out of the message
        /// entirely, so an outcome with no error carries only the flag.
        /// </summary>
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string ErroreCod {
            get {
                return this.ErroreCodField;
            }
            set {
                this.ErroreCodField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string ErroreDes {
            get {
                return this.ErroreDesField;
            }
            set {
                this.ErroreDesField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public string ErroreDettaglio {
            get {
                return this.ErroreDettaglioField;
            }
            set {
                this.ErroreDettaglioField = value;
            }
        }
    }
    
    public partial class ElencoSchedineEsito {
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private int SchedineValideField;
        
        [System.Runtime.Serialization.OptionalFieldAttribute()]
        private EsitoOperazioneServizio[] DettaglioField;
        
        /// <summary>
        /// Required like esito, so a count of zero is still written and must be present in a reply;
        /// Dettaglio below is dropped when null.
        /// </summary>
        [System.Runtime.Serialization.DataMemberAttribute(IsRequired=true)]
        public int SchedineValide {
            get {
                return this.SchedineValideField;
            }
            set {
                this.SchedineValideField = value;
            }
        }
        
        [System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue=false)]
        public EsitoOperazioneServizio[] Dettaglio {
            get {
                return this.DettaglioField;
            }
            set {
                this.DettaglioField = value;
            }
        }
    }
    
    public partial class ArrayOfString {
        
        /// <summary>Appends one line (one record of the file sent) to Items.</summary>
        public void Add(string item) {
            // A null Items is treated as empty, so the first Add gives a one-element array; each
            // call copies the whole array into one a slot longer (2 lines become 3), so adding n
            // lines copies about n²/2 items in all.
            string[] items = this.Items ?? new string[0];
            System.Array.Resize(ref items, items.Length + 1);
            items[items.Length - 1] = item;
            this.Items = items;
        }
    }
}
