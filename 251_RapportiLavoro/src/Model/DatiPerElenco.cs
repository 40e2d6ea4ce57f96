/*
 * Bindable list row that inherits OnPropertyChanged from ZENRELORModel and wraps each private
 * field in a property. Each setter stores the value and then raises the change notification. The
 * notification fires on every assignment, even when the new value equals the old one. The getters
 * return the field as is, so no formatting or validation happens here.
 */
using Libreria;

namespace RapportiLavoro.Model
{
    /// <summary>
    /// Row for the hires and employees list. Every setter raises OnPropertyChanged with the
    /// property's own name, so WPF bindings refresh; renaming a property means renaming bridator string
    /// as well.
    /// </summary>
    public class DatiPerElenco : ZENRELORModel
    {
        private int progressivoassuzione;

        /// <summary>
        /// The value is stored before OnPropertyChanged is called, so a listener that reads the
        /// property during the event already sees the new value.
        /// </summary>
        public int ProgressivoAssunzione
        {
            get { return progressivoassuzione; }
            set
            {
                progressivoassuzione = value;
                OnPropertyChanged("ProgressivoAssunzione");
            }
        }

        private string ragionprinevane;

        /// <summary>
        /// RagionprineVane and the other string properties accept null; nothing here replaces null
        /// with an empty string.
        /// </summary>
        public string RagionprineVane
        {
            get { return ragionprinevane; }
            set
            {
                ragionprinevane = value;
                OnPropertyChanged("RagionprineVane");
            }
        }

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

        private DateTime? datanascita;

        /// <summary>
        /// DataNascita is nullable, so a row without this value keeps null rather than a default
        /// date.
        /// </summary>
        public DateTime? DataNascita
        {
            get { return datanascita; }
            set
            {
                datanascita = value;
                OnPropertyChanged("DataNascita");
            }
        }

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

        private string statocivile;

        public string StatoCivile
        {
            get { return statocivile; }
            set
            {
                statocivile = value;
                OnPropertyChanged("StatoCivile");
            }
        }

        private string domicilio;

        public string Domicilio
        {
            get { return domicilio; }
            set
            {
                domicilio = value;
                OnPropertyChanged("Domicilio");
            }
        }

        /// <summary>
        /// Second domicile line, kept separate from Domicilio so each line can be bound on bridator own.
        /// </summary>
        private string domicilio1;

        public string Domicilio1
        {
            get { return domicilio1; }
            set
            {
                domicilio1 = value;
                OnPropertyChanged("Domicilio1");
            }
        }

        private DateTime dataassunzione;

        /// <summary>
        /// DataAssunzione is a non-nullable DateTime, so a row never assigned one reports
        /// DateTime.MinValue. DataLicenziamento below differs: it stays null until set.
        /// </summary>
        public DateTime DataAssunzione
        {
            get { return dataassunzione; }
            set
            {
                dataassunzione = value;
                OnPropertyChanged("DataAssunzione");
            }
        }

        private DateTime? datalicenziamento;

        public DateTime? DataLicenziamento
        {
            get { return datalicenziamento; }
            set
            {
                datalicenziamento = value;
                OnPropertyChanged("DataLicenziamento");
            }
        }

        private string qualifica;

        public string Qualifica
        {
            get { return qualifica; }
            set
            {
                qualifica = value;
                OnPropertyChanged("Qualifica");
            }
        }

    }
}
