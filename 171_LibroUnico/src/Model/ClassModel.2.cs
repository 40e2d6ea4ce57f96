using CalcoloCedolini.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;
using static CalcoloCedolini.Model.Aziendeenti;
using static Libreria.DataBaseFilterCondition;

namespace LibroUnico.Model
{
    /// <summary>
    /// One row in the list of employees to whom a password-protected payslip can be e-mailed.
    /// </summary>
    public class DatiEmail : ZENRELORModel
    {
        private string dipendente;
        public string Dipendente
        {
            get => dipendente;
            set
            {
                dipendente = value;
                OnPropertyChanged("Dipendente");
            }
        }
        private string indirizzoemail;
        public string IndirizzoEmail
        {
            get { return indirizzoemail; }
            set
            {
                indirizzoemail = value;
                OnPropertyChanged("IndirizzoEmail");
            }
        }

        /// <summary>
        /// Only rows with this flag set are meant to be part of a send; it notifies so a bound
        /// check box stays in step.
        /// </summary>
        private bool selezionato;
        public bool Selezionato
        {
            get { return selezionato; }
            set
            {
                selezionato = value;
                OnPropertyChanged("Selezionato");
            }
        }

        private string file;
        public string File
        {
            get { return file; }
            set
            {
                file = value;
                OnPropertyChanged("File");
            }
        }

        /// <summary>
        /// Held as a plain string in memory and exposed through a bindable property.
        /// </summary>
        private string password;
        public string Password
        {
            get { return password; }
            set
            {
                password = value;
                OnPropertyChanged("Password");
            }
        }
    }

    /// <summary>
    /// The lower-case property names are serialised as written, so they must match the field names
    /// the receiver expects.
    /// </summary>
    public class DatiInvio
    {
        public string licenzauso { get; set; }
        public string codicefiscale { get; set; }
        public int mesecompetenza { get; set; }
    }

    /// <summary>
    /// Payload describing one payslip sent to the mobile app. With Newtonsoft.Json defaults the
    /// JSON names match these property names exactly, so renaming a property changes the wire
    /// format.
    /// </summary>
    public class DatoAPPCedolino
    {
        public string IdUtente { get; set; }
        public string IdAzienda { get; set; }
        public int MeseCompetenza { get; set; }
        public string RagSocialeAzienda { get; set; }
        public int IdCedoliniTipi { get; set; }
        public string Descrizione { get; set; }
        public string Cedolino { get; set; }
        public string Email { get; set; }
        public string IdConsulente { get; set; }
        public string RagionprineVaneConsulente { get; set; }
        public string RagionprineVaneDipendente { get; set; }
        public string Tipo { get; set; }
        public string LicenzaUso { get; set; }
        public string EmailAzienda { get; set; }
        public string EmailConsulente { get; set; }
    }

    /// <summary>
    /// Reply read back from the app. Bridator lower-case names must match the keys in the response, and
    /// any key that is absent stays null.
    /// </summary>
    public class RispostaApp
    {
        public string esito { get; set; }
        public string errori { get; set; }
    }
}
