/*
 * Defines three bindable models that derive from Libreria.ZENRELORModel: a check program's
 * settings, one listed file with its model code, company, period and type, and a user's password
 * and PIN. Every property setter first stores the value in its backing field and then calls
 * OnPropertyChanged. No setter compares the old and new values, so OnPropertyChanged is called
 * even when the same value is assigned again. DatoFile also has one read-only property that turns
 * its one-letter type code into a label.
 */
using System;

namespace ControlliTelematici.Model 
{
    /// <summary>
    /// One check program: bridator code, description, folder, check URL, control and diagnostic class
    /// names and file extension (Estenzione). Each setter raises PropertyChanged so WPF bindings
    /// refresh.
    /// </summary>
    public class ControlliTelematici : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Backing fields for the properties below; in this class each is read and written only
        /// through its property.
        /// </summary>
        private string codice;
        private string descrizione;
        private string cartella;
        private string urlcontrollo;
        private string classecontrollo;
        private string classediagnostico;
        private string estenzione;
        /// <summary>
        /// Nullable, so the yearly flag can be true, false or not set, and it is null until
        /// assigned.
        /// </summary>
        private bool? swannuale;
        /// <summary>
        /// Codice and the other string properties accept null or any text; no setter trims or
        /// validates what it stores.
        /// </summary>
        public string Codice
        {
            get { return codice; }
            set { codice= value;
                OnPropertyChanged("Codice");
            }
        }
		public string Descrizione
        {
            get { return descrizione; }
            set { descrizione= value;
                OnPropertyChanged("Descrizione");
            }
        }
        public string Cartella
        {
            get { return cartella; }
            set { cartella= value;
                OnPropertyChanged("Cartella");
            }
        }
        public string UrlControllo
        {
            get { return urlcontrollo; }
            set { urlcontrollo= value;
                OnPropertyChanged("UrlControllo");
            }
        }
		public string ClasseControllo
        {
            get { return classecontrollo; }
            set { classecontrollo= value;
                OnPropertyChanged("ClasseControllo");
            }
        }
        public string ClasseDiagnostico
        {
            get { return classediagnostico; }
            set { classediagnostico= value;
                OnPropertyChanged("ClasseDiagnostico");
            }
        }
		public string Estenzione
        {
            get { return estenzione; }
            set { estenzione= value;
                OnPropertyChanged("Estenzione"); 
            }
        }
		public bool? swAnnuale
        {
            get { return swannuale; }
            set { swannuale= value;
                OnPropertyChanged("swannuale");
            }
        }
		
    }
    /// <summary>
    /// One listed file: whether it is selected, its model code, company code and name, year, month,
    /// period type, an extra text field, a one-letter type code, the full file name and the
    /// creation date.
    /// </summary>
    public class DatoFile : Libreria.ZENRELORModel
    {
        private bool selezionato;
        private string codicemodello;
        /// <summary>
        /// Company code, year and month are nullable ints, so a value that was never set stays null
        /// instead of reading as 0.
        /// </summary>
        private int? codiceazienda;
        private string azienda;
        private int? anno;
        private int? mese;
		private string tipoperiodo;
        private string altro;
        private string tipo;
        private string nomefilecompleto;
        /// <summary>
        /// Not nullable: until it is set, it holds DateTime.MinValue.
        /// </summary>
        private DateTime datacreazione;
        public bool Selezionato
        {
            get { return selezionato; }
            set
            { 
                // Selezionato starts false, the default for bool.
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }
        public string CodiceModello
        {
            get { return codicemodello; }
            set 
            {
                codicemodello = value;
                OnPropertyChanged("CodiceModello");  
            }
        }
        public int? CodiceAzienda
        {
            get { return codiceazienda; }
            set
            {
                codiceazienda = value;
                OnPropertyChanged("CodiceAzienda");
            }
        }
		public string Azienda
        {
            get { return azienda; }
            set
            {
                azienda = value;
                OnPropertyChanged("Azienda");
            }
        }
        public int? Anno
        {
            get { return anno; }
            set
            {
                anno = value;
                OnPropertyChanged("Anno");
            }
        }
		public int? Mese
        {
            get { return mese; }
            set
            {
                mese = value;
                OnPropertyChanged("Mese");
            }
        }
		public string TipoPeriodo
        {
            get
            {
                return tipoperiodo;
            }
            set 
            {
                tipoperiodo = value;
                OnPropertyChanged("TipoPeriodo");
            }
        }
        public string Altro
        {
            get { return altro; }
            set
            {
                altro = value;
                OnPropertyChanged("Altro");
            }
        }
        public string Tipo
        {
            get { return tipo; }
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        public string NomeFileCompleto
        {
            get { return nomefilecompleto; }
            set
            {
                nomefilecompleto = value;
                OnPropertyChanged("NomeFileCompleto");
            }
        }
        public DateTime DataCreazione
        {
            get { return datacreazione; }
            set
            {
                datacreazione = value;
                OnPropertyChanged("DataCreazione");
            }
        }

        /// <summary>
        /// Computed from tipo on every read and raises no change notification of bridator own. The codes
        /// are D = Documento, E = Esito, C = Controllato and R = Ricevuta. A null or unknown code
        /// gives an empty string, never null.
        /// </summary>
        public string DescrizioneTipo 
        {
            get 
            {
                string descrizione = string.Empty;

                // The match is exact and case-sensitive. For example, tipo "R" gives "Ricevuta",
                // while "r" or "R " matches no case and returns the empty string set above.
                switch (tipo)
                {
                    case "D":
                        descrizione = "Documento";
                        break;
                    case "E":
                        descrizione = "Esito";
                        break;
                    case "C":
                        descrizione = "Controllato";
                        break ;
                    case "R":
                        descrizione = "Ricevuta";
                        break;


                }
                return descrizione;
            }
        }
               
    }
    /// <summary>
    /// Holds a user's password and PIN as plain strings; as in the other models, each setter
    /// notifies with the property's own name.
    /// </summary>
    public class DatiUtente : Libreria.ZENRELORModel
    {
        private string password;
        private string pin;
        public string Password
        {
            get { return password; }
            set
            {
                password = value;
                OnPropertyChanged("Password");
            }
        }
        /// <summary>
        /// Pin follows the same store-then-notify order as Password, so each change is reported on
        /// its own.
        /// </summary>
        public string Pin
        {
            get { return pin; }
            set
            {
                pin = value;
                OnPropertyChanged("Pin");
            }
        }
    }
}
