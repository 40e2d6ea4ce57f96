/*
 * Two bindable data models: Azienda holds a company's identifiers, contact data and export flag,
 * and Professionista holds a person's identifiers and email. Each property setter stores the value
 * and then raises OnPropertyChanged with the property's own name. Because of this, WPF bindings to
 * these objects refresh on every assignment, even when the new value equals the old one.
 */
using System.Text.Json.Serialization;
using Libreria;

namespace EsportaWeb.Model
{
   public class Azienda : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private int codice;
        public int Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private string codicefiscale;
        public string CodiceFiscale
        {
            get => codicefiscale;
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        /// <summary>
        /// Selection flag read by EsportaWebVVM: only companies with this set to true are exported,
        /// imported or synchronised, and at least one must be true for those commands to be
        /// enabled.
        /// </summary>
        private bool daesportare;
        public bool DaEsportare
        {
            get => daesportare;
            set
            {
                daesportare = value;
                OnPropertyChanged("DaEsportare");
            }
        }

        private string email;
        public string Email
        {
            get => email;
            set
            {
                email = value;
                OnPropertyChanged("Email");
            }
        }

        /// <summary>
        /// Compared with "P" during synchronisation: a company with that value gets its own portal
        /// account but none for its employees.
        /// </summary>
        private string tiposervizioonline;
        public string TipoServizioOnline
        {
            get => tiposervizioonline;
            set
            {
                tiposervizioonline = value;
                OnPropertyChanged("TipoServizioOnline");
            }
        }
    }

    /// <summary>
    /// EsportaWebVVM uses this type both for consultants and for a company's employees. A
    /// consultant's CodiceFiscale becomes the portal username and identifies the consultant in
    /// requests.
    /// </summary>
    public class Professionista : ZENRELORModel
    {
        private int id;
        public int Id
        {
            get => id;
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        private string descrizione;
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private string codicefiscale;
        public string CodiceFiscale
        {
            get => codicefiscale;
            set
            {
                codicefiscale = value;
                OnPropertyChanged("CodiceFiscale");
            }
        }

        private string email;
        public string Email
        {
            get => email;
            set
            {
                email = value;
                OnPropertyChanged("Email");
            }
        }
    }
}
