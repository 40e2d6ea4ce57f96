/*
 * Represents one user record for WPF binding and validates it through IDataErrorInfo. The indexer
 * returns a required-field message for Codice or Descrizione. As a side effect it recomputes
 * IsValid, which UtentiVVM reads to enable saving. Codice, Descrizione, IdProfilo and the three sw
 * flags raise change notifications through OnPropertyChanged. The password fields, Id and
 * NuovoUtente are plain auto-properties with no notification.
 */
using System;

using Libreria;


using System.ComponentModel.DataAnnotations;
using System.ComponentModel;

namespace Utenti.Model
{
    public class Utenti : ZENRELORModel, IDataErrorInfo
    {

        //controllo error

        public string Error
        {
            // Null means there is no object-level error; all messages come per column from the
            // indexer.
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed from both required fields on every call, whatever column
                // is asked, so it reflects the whole record. For example, asking for Descrizione
                // while Codice is empty still sets IsValid to false.
                IsValid = true;
                string E_campoobb = "Campo obbligatorio";

                string result = null;

                if (String.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    // Only the column being asked for gets a message, so each bound field shows
                    // just its own error.
                    if (columnName == "Codice")
                    {
                        result = E_campoobb;
                        if (IsDuplicate == true) result = "Chiave duplicata";
                    }
                }
                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione") result = E_campoobb;
                }

                return result;
            }
        }

        //fine controllo

        private string codice;
        /// <summary>
        /// The 20-character limit comes only from the attribute; the setter itself stores a value
        /// of any length.
        /// </summary>
        [LunghezzaMax(20)]
        public string Codice
        {
            get
            {
                return codice;
            }
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }


        private string descrizione;
        [LunghezzaMax(30)]
        public string Descrizione
        {
            get
            {
                return descrizione;
            }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        public string Password { get; set; }

        public short? ValiditaPassword { get; set; }

        public DateTime? ScadenzaPassword { get; set; }

        public DateTime? DataPassword { get; set; }


        private short idprofilo;

        public short IdProfilo
        {
            get
            {
                return idprofilo;
            }
            set
            {
                idprofilo = value;
                OnPropertyChanged("IdProfilo");
            }
        }

        public short Modulo { get; set; }

        public int? IdTecnico { get; set; }

        /// <summary>
        /// True while inserting. UtentiVVM uses it to run the duplicate-code check and to disable
        /// deletion, and UCUtenti uses it to leave Codice editable.
        /// </summary>
        public bool NuovoUtente { get; set; }

        public ProfiloUtenti ProfiloUtente { get; set; }

        public string DescrizProfilo { get; set; }

        /// <summary>
        /// Stays 0 for a record created by Aggiungi; UtentiVVM enables password reset only when it
        /// is nonzero.
        /// </summary>
        public int Id { get; set; }

        private bool? swabilitatoapp;

        public bool? swAbilitatoApp
        {
            get
            {
                return swabilitatoapp;
            }
            set
            {
                swabilitatoapp = value;
                OnPropertyChanged("swAbilitatoApp");
            }
        }

        private bool? swdisabilitamodificaeventi;

        public bool? swDisabilitaModificaEventi
        {
            get
            {
                return swdisabilitamodificaeventi;
            }
            set
            {
                swdisabilitamodificaeventi = value;
                OnPropertyChanged("swDisabilitaModificaEventi");
            }
        }


        private bool? swdisabilitamodificaprezzi;

        public bool? swDisabilitaModificaPrezzi
        {
            get
            {
                return swdisabilitamodificaprezzi;
            }
            set
            {
                swdisabilitamodificaprezzi = value;
                OnPropertyChanged("swDisabilitaModificaPrezzi");
            }
        }
    }
}
