/*
 * Holds one attendance code for binding, raising a property change notice from every setter, and
 * validates it through IDataErrorInfo. In this class only the indexer sets IsValid, and it does so
 * on each query whatever column is asked. IsValid therefore reflects Codice and Descrizione
 * together as of the last time a binding asked for an error. Error always returns null, so no
 * object-level message is given.
 */
using Libreria;
using Libreria.Model;
using System.ComponentModel;

namespace CodiciPresenza.Model
{  
    public class CodiciPresenza : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string codice;
        private string descrizione;
        private bool swinputore;
        private bool? swstampalibrounico;
        private bool? swesclusioneggretribuiti;
        private bool? swesclusioneggfiscali;
        private byte tipo;
        private string tipoeventocollegato;
        private bool? swgestionealtrocantiere;
   
        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }
        [LunghezzaMax(4)]
        public string Codice
        {
            get { return codice; }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        public bool swInputOre
        {
            get { return swinputore; }
            set
            {
                swinputore = value;
                OnPropertyChanged("swInputOre");
            }
        }

        public bool? swStampaLibroUnico
        {
            get { return swstampalibrounico; }
            set
            {
                swstampalibrounico = value;
                OnPropertyChanged("swStampaLibroUnico");
            }
        }
        public bool? swEsclusioneGGRetribuiti
        {
            get { return swesclusioneggretribuiti; }
            set
            {
                swesclusioneggretribuiti = value;
                OnPropertyChanged("swEsclusioneGGRetribuiti");
            }
        }
        public bool? swEsclusioneGGFiscali
        {
            get { return swesclusioneggfiscali; }
            set
            {
                swesclusioneggfiscali = value;
                OnPropertyChanged("swEsclusioneGGFiscali");
            }
        }
        public byte Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }

        public string TipoEventoCollegato
        {
            get { return tipoeventocollegato; }
            set
            {
                tipoeventocollegato = value;
                OnPropertyChanged("TipoEventoCollegato");
            }
        }
        public bool? swGestioneAltroCantiere
        {
            get { return swgestionealtrocantiere; }
            set
            {
                swgestionealtrocantiere = value;
                OnPropertyChanged("swGestioneAltroCantiere");
            }
        }
        /// <summary>
        /// Setting the defaults through the properties raises their notices. Tipo 0 matches the
        /// first entry the view model lists for the type choice.
        /// </summary>
        public CodiciPresenza()
        {
            this.swInputOre = false;
            this.Tipo = 0;
        }

        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Returns the message only for the column asked about, but checks both required fields
        /// every time. For example, Codice FE with an empty Descrizione gives null for Codice and
        /// the message for Descrizione, and IsValid ends false after both queries.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Starts from valid so that a record with both required fields filled ends as
                // valid, whatever an earlier query left behind.
                this.IsValid = true;
                string errore = "Campo obbligatorio";
                string risultato = null;
                // IsNullOrEmpty treats null and an empty string alike, while a value made only of
                // spaces still passes.
                if (string.IsNullOrEmpty(Codice))
                {
                    this.IsValid = false;
                    if (columnName == "Codice")
                        risultato = errore;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    this.IsValid = false;
                    if (columnName == "Descrizione")
                        risultato = errore;
                }
                return risultato;
            }
        }

    }
}
