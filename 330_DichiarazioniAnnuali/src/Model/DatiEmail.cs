/*
 * Bindable record pairing a Dipendente text, a fiscal code and an email address with a selection
 * flag, a File string and a Password string. Each setter writes its field and then calls
 * OnPropertyChanged with a string literal naming the property, so renaming a property means
 * updating that literal as well.
 */
using Libreria;
using System.ComponentModel.DataAnnotations.Schema;

namespace DichiarazioniAnnuali.Model
{
    public class DatiEmail : ZENRELORModel
    {
        private string dipendente;

        public string Dipendente
        {
            get { return dipendente; }
            set { dipendente = value; OnPropertyChanged("Dipendente"); }
        }

        private string codicefiscale;

        public string CodiceFiscale
        {
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }

        private string indirizzoemail;

        public string IndirizzoEmail
        {
            get { return indirizzoemail; }
            set { indirizzoemail = value; OnPropertyChanged("IndirizzoEmail"); }
        }

        /// <summary>
        /// Selezionato reads false until a caller sets it, since that is the bool default.
        /// </summary>
        private bool selezionato;

        public bool Selezionato
        {
            get { return selezionato; }
            set { selezionato = value; OnPropertyChanged("Selezionato"); }
        }

        private string file;

        public string File
        {
            get { return this.file; }
            set { file = value; OnPropertyChanged("File"); }
        }

        private string password;

        public string Password
        {
            get { return this.password; }
            set { password = value; OnPropertyChanged("Password"); }
        }

    }
}
