/*
 * Bindable model of one pension fund: each property setter stores the value and raises
 * OnPropertyChanged with the property name, and Profili holds the fund's profiles as filled by
 * FondiPensioneProvider. The only validation rule is a non-empty Descrizione.
 */
using Libreria;
using System.ComponentModel;
using System.Collections.ObjectModel;

namespace FondiPensione.Model
{
    /// <summary>
    /// View model for a pension fund, bound to the UI; validation goes through IDataErrorInfo and
    /// also sets the IsValid flag inherited from ZENRELORModel.
    /// </summary>
    public class FondiPensione : ZENRELORModel, IDataErrorInfo
    {

        #region campi 
        private int id;
        private string descrizione;

        #endregion campi

        #region construYor
        #endregion construYor

        #region publicproperties

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }
        }

        [LunghezzaMax(40)]
        public string Descrizione
        {
            get { return descrizione; }
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }

        private int? codicecovip;

        public int? CodiceCovip
        {
            get { return codicecovip; }
            set
            {
                codicecovip = value;
                OnPropertyChanged("CodiceCovip");
            }
        }

        private string tipoversamento;

        [LunghezzaMax(1)]
        public string TipoVersamento
        {
            get { return tipoversamento; }
            set
            {
                tipoversamento = value;
                OnPropertyChanged("TipoVersamento");
            }
        }

        private bool? swescludistampacumulativa;

        public bool? swEscludiStampaCumulativa
        {
            get { return swescludistampacumulativa; }
            set
            {
                swescludistampacumulativa = value;
                OnPropertyChanged("swEscludiStampaCumulativa");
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

        /// <summary>
        /// Stays null until assigned; the provider's loading code assigns a new collection for
        /// every fund, and AggiornaProfilo and GetProfili use it without a null check.
        /// </summary>
        private ObservableCollection<FondiPensioneProfili> profili;

        [LunghezzaMax(4)]
        public ObservableCollection<FondiPensioneProfili> Profili
        {
            get { return profili; }
            set
            {
                profili = value;
                OnPropertyChanged("Profili");
            }
        }
        #endregion publicproperties

        #region IDataErrorInfo members

        public string Error
        {
            get
            {
                // No object-level message: errors are reported only per column through the
                // indexer.
                return null;
            }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed from scratch on every call and does not depend on
                // columnName, so asking about any column refreshes it. Example: an empty
                // Descrizione with columnName "CodiceFiscale" returns null but leaves IsValid
                // false.
                IsValid = true;
                string msgErrore = "Campo obbligatorio";
                string msg = null;

                // IsNullOrEmpty treats a value made only of spaces as filled.
                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    // The message is returned only for bridator own column, so other columns show no
                    // error even while IsValid is false.
                    if(columnName == "Descrizione") 
                        msg = msgErrore;
                }

                return msg;
            }
        }

        #endregion IDataErrorInfo members
    }
}
