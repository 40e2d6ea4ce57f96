/*
 * Defines the bindable model for one chart-of-accounts row. Each setter stores its field and
 * raises OnPropertyChanged with the property's name. The IDataErrorInfo indexer reports
 * required-field errors per column and sets IsValid for the whole row. The provider fills
 * instances from the pianoconti entities, saves them back through the same copy helper, and links
 * a row to a Schedecontabili card through IdSchedeContabili and SchedaContabile.
 */
using System.ComponentModel;
using Libreria;


namespace PianoConti.Model
{
    /// <summary>
    /// A node of the chart of accounts. A row whose TipoLivello is "S" is backed by an accounting
    /// card: bridator Codice and Descrizione are filled from that card when the tree is loaded, so the
    /// required-field rules below skip it.
    /// </summary>
    public class Pianoconti: ZENRELORModel,IDataErrorInfo 
    {

        int id;

        public int Id
        {
            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id");
            }
        }

        /// <summary>
        /// AggiornaCambioSottoconto follows this link downward from a structure through two levels
        /// of children.
        /// </summary>
        int? idparent;

        public int? IdParent
        {
            get { return idparent; }
            set
            {
                idparent = value;
                OnPropertyChanged("IdParent");
            }
        }

        /// <summary>
        /// A null value is what GetStrutture selects as a structure, and "S" marks a card-backed
        /// row. The provider and the indexer both compare it as an exact string.
        /// </summary>
        string tipolivello;
        [LunghezzaMax(1)]
        public string TipoLivello
        {
            get { return tipolivello; }
            set 
            { 
                tipolivello = value;
                OnPropertyChanged("TipoLivello");
            }
        }

        /// <summary>
        /// For "S" rows the stored value is 0, and after GetPianoConti the value shown is the
        /// card's code.
        /// </summary>
        int codice;
        [CifreIntere(6)]
        public int Codice
        {
            get { return codice; }
            set 
            { 
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set 
            { 
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        string tipo;
        [LunghezzaMax(1)]
        public string Tipo
        {
            get { return tipo; }
            set 
            { 
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        string natura;
        [LunghezzaMax(1)]
        public string Natura
        {
            get { return natura; }
            set 
            { 
                natura = value;
                OnPropertyChanged("Natura");
            }
        }

        string clientefornitore;
        [LunghezzaMax(1)]
        public string ClienteFornitore
        {
            get { return clientefornitore; }
            set 
            { 
                clientefornitore = value;
                OnPropertyChanged("ClienteFornitore");
            }
        }

        bool? swcentrocosto;
        public bool? swCentroCosto
        {
            get { return swcentrocosto; }
            set
            {
                swcentrocosto = value;
                OnPropertyChanged("swCentroCosto");
            }
        }
        /// <summary>
        /// For every "S" row this must name an existing card, or GetPianoConti fails on load.
        /// </summary>
        int? idschedecontabili;
        public int? IdSchedeContabili
        {
            get { return idschedecontabili; }
            set
            {
                idschedecontabili = value;
                OnPropertyChanged("IdSchedeContabili");
            }
        }
        bool? precaricato;
        public bool? Precaricato
        {
            get { return precaricato; }
            set
            {
                precaricato = value;
                OnPropertyChanged("Precaricato");
            }
        }

        /// <summary>
        /// No row-level message is given; every error comes through the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // Both rules run on every call, whatever column is asked for, so IsValid always
                // reflects the whole row while the message is returned only for the matching
                // column. For example, with TipoLivello null, Codice 0 and Descrizione "Cassa",
                // asking for "Descrizione" returns null but leaves IsValid false. An "S" row with
                // Codice 0 and an empty Descrizione passes both rules.
                IsValid = true;
                string mess = "Campo obbligatorio";

                string rit = null;

                //CAmpi obbligatori
                if (Codice == 0 && TipoLivello!="S")
                {
                    IsValid = false;
                    if (columnName == "Codice") rit = mess;
                }
                if (string.IsNullOrEmpty(Descrizione) && TipoLivello != "S")
                {
                    IsValid = false;
                    if (columnName == "Descrizione") rit = mess;
                }
                return rit;
            }


        }
        /// <summary>
        /// Not covered by the required-field rules.
        /// </summary>
        string codicestampa;

        public string CodiceStampa
        {
            get { return codicestampa; }
            set { codicestampa = value; 
                OnPropertyChanged("CodiceStampa");
            }
        }
        /// <summary>
        /// Always set to a fresh instance by the provider on load, so bindings to bridator members never
        /// meet a null card for loaded rows.
        /// </summary>
        Schedecontabili schedacontabile;

        public Schedecontabili SchedaContabile
        {
            get { return schedacontabile; }
            set { schedacontabile = value; 
            OnPropertyChanged("SchedaContabile");
           }
        }





    }
}
