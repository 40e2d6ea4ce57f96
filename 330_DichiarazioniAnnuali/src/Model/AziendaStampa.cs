/*
 * Gathers identity, address, contact and status data of one subject as plain properties for
 * output, with no validation of its own. Each setter stores the value and raises OnPropertyChanged
 * under the property's own name, with no equality check, so reassigning an equal value still
 * notifies. Apart from the two nullable dates, every field is text and is kept exactly as
 * assigned, with no trimming or conversion.
 */
using System;

namespace DichiarazioniAnnuali.Model
{
    /// <summary>
    /// Withholding-agent data shaped for printing. Both RagionprineVane and Cognome/Nome are
    /// present, so the same class serves legal entities and individuals.
    /// </summary>
    public class AziendaStampa : Libreria.ZENRELORModel
    {
        private string ragionprinevane;
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }
        /// <summary>
        /// Independent of RagionprineVane: setting either leaves the other unchanged, so callers
        /// choose which form of the name to fill.
        /// </summary>
        private string cognome;
        public string Cognome
        {
            get { return cognome; }
            set
            {
                cognome = value;
                OnPropertyChanged("Cognome");
            }
        }
        private string nome;
        public string Nome
        {
            get { return nome; }
            set
            {
                nome = value;
                OnPropertyChanged("Nome");
            }
        }
        private string comune;
        public string Comune
        {
            get { return comune; }
            set
            {
                comune = value;
                OnPropertyChanged("Comune");
            }
        }
        /// <summary>
        /// Separate from Comune and not kept in step with it, so changing one does not update the
        /// other.
        /// </summary>
        private string comuneistat;
        public string ComuneIstat
        {
            get { return comuneistat; }
            set
            {
                comuneistat = value;
                OnPropertyChanged("ComuneIstat");
            }
        }
        /// <summary>
        /// Plain text, and no length or case rule is applied on assignment.
        /// </summary>
        private string provincia;
        public string Provincia
        {
            get { return provincia; }
            set
            {
                provincia = value;
                OnPropertyChanged("Provincia");
            }
        }
        /// <summary>
        /// Stored as text rather than a number, so numeric codes keep their leading zeros: "00184"
        /// stays five characters instead of becoming 184.
        /// </summary>
        private string cap;
        public string Cap
        {
            get { return cap; }
            set
            {
                cap = value;
                OnPropertyChanged("Cap");
            }
        }

        private string indirizzo;
        public string Indirizzo
        {
            get { return indirizzo; }
            set
            {
                indirizzo = value;
                OnPropertyChanged("Indirizzo");
            }
        }
        
        /// <summary>
        /// Stored as text, so plus signs, spaces and separators are kept as typed. The same holds
        /// for Fax.
        /// </summary>
        private string telefono;
        public string Telefono
        {
            get { return telefono; }
            set
            {
                telefono = value;
                OnPropertyChanged("Telefono");
            }
        }

        private string fax;
        public string Fax
        {
            get { return fax; }
            set
            {
                fax = value;
                OnPropertyChanged("Fax");
            }
        }

        /// <summary>
        /// No format check is done, so any string is stored, including an empty one or null.
        /// </summary>
        private string email;
        public string Email
        {
            get { return email; }
            set
            {
                email = value;
                OnPropertyChanged("Email");
            }
        }

        /// <summary>
        /// Stored verbatim, and the class attaches no meaning or lookup to the code.
        /// </summary>
        private string codiceattivita;
        public string CodiceAttivita
        {
            get { return codiceattivita; }
            set
            {
                codiceattivita = value;
                OnPropertyChanged("CodiceAttivita");
            }
        }
        
        /// <summary>
        /// No length, case or check-character test is applied here, so an invalid code is stored
        /// like a valid one.
        /// </summary>
        private string codicefiscale;
        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }
        
        /// <summary>
        /// Text rather than an enum, so any value is accepted.
        /// </summary>
        private string tiposoggetto;
        public string TipoSoggetto
        {
            get { return tiposoggetto; }
            set
            {
                tiposoggetto = value;
                OnPropertyChanged("TipoSoggetto");
            }
        }
        
        private string luogonascita;
        public string LuogoNascita
        {
            get { return luogonascita; }
            set
            {
                luogonascita = value;
                OnPropertyChanged("LuogoNascita");
            }
        }
        
        /// <summary>
        /// Nullable, so an unknown date is null rather than DateTime.MinValue, and code reading it
        /// must handle null.
        /// </summary>
        private DateTime? datanascita;
        public DateTime? DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

        /// <summary>
        /// Free text, and no set of allowed values is enforced.
        /// </summary>
        private string sesso;
        public string Sesso
        {
            get { return sesso; }
            set
            {
                sesso = value;
                OnPropertyChanged("Sesso");
            }
        }
        
        /// <summary>
        /// Stato, Natura and Situazione are free text fields with no link between them, and none is
        /// derived from another.
        /// </summary>
        private string stato;
        public string Stato
        {
            get { return stato; }
            set
            {
                stato = value;
                OnPropertyChanged("Stato");
            }
        }
        
        private string natura;
        public string Natura
        {
            get { return natura; }
            set
            {
                natura = value;
                OnPropertyChanged("Natura");
            }
        }
        
        private string situazione;
        public string Situazione
        {
            get { return situazione; }
            set
            {
                situazione = value;
                OnPropertyChanged("Situazione");
            }
        }
        
        /// <summary>
        /// Nullable like DataNascita, so null means no date was assigned.
        /// </summary>
        private DateTime? datavariazione;
        public DateTime? DataVariazione
        {
            get { return datavariazione; }
            set
            {
                datavariazione = value;
                OnPropertyChanged("DataVariazione");
            }
        }
        
        /// <summary>
        /// Plain text like the other codes, and nothing in the class reads or interprets it.
        /// </summary>
        private string sostituto;
        public string Sostituto
        {
            get { return sostituto; }
            set
            {
                sostituto = value;
                OnPropertyChanged("Sostituto");
            }
        }
    }
}
