/*
 * Bindable model of one tagliecoloritb row, used by the provider to carry values between the UI
 * and the database in both directions. Each setter stores the value and raises OnPropertyChanged
 * with the property's name. LunghezzaMax and CifreIntere attach limits to some properties, but
 * this class does not check them itself. Validation through IDataErrorInfo requires Tipo, Codice
 * and Descrizione and keeps the inherited IsValid flag in step.
 */
using Libreria;
using System.Windows;
using System.ComponentModel;

namespace TaglieColoriTb.Model
{
    public class TaglieColoriTb : ZENRELORModel, IDataErrorInfo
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
        private string tipo;
        [LunghezzaMax(10)]
        public string Tipo
        {
            get => tipo;
            set
            {
                tipo = value;
                OnPropertyChanged("Tipo");
            }
        }
        private string codice;
        [LunghezzaMax(10)]
        public string Codice
        {
            get => codice;
            set
            {
                codice = value;
                OnPropertyChanged("Codice");
            }
        }
        private string descrizione;
        [LunghezzaMax(50)]
        public string Descrizione
        {
            get => descrizione;
            set
            {
                descrizione = value;
                OnPropertyChanged("Descrizione");
            }
        }
        private string codicealternativo1;
        [LunghezzaMax(10)]
        public string CodiceAlternativo1
        {
            get => codicealternativo1;
            set
            {
                codicealternativo1 = value;
                OnPropertyChanged("CodiceAlternativo1");
            }
        }
        private string codicealternativo2;
        [LunghezzaMax(10)]
        public string CodiceAlternativo2
        {
            get => codicealternativo2;
            set
            {
                codicealternativo2 = value;
                OnPropertyChanged("CodiceAlternativo2");
            }
        }
        /// <summary>
        /// Nullable, and copied unchanged in both directions by the provider, so null survives a
        /// load and save.
        /// </summary>
        private int? idvariante;
        public int? IdVariante
        {
            get => idvariante;
            set
            {
                idvariante = value;
                OnPropertyChanged("IdVariante");
            }
        }
        /// <summary>
        /// Nullable short carrying CifreIntere(4). The provider copies it unchanged, and the
        /// indexer below does not require it.
        /// </summary>
        private short? prefissobarcodetagliecolori;
        [CifreIntere(4)]
        public short? PrefissoBarCodeTaglieColori
        {
            get => prefissobarcodetagliecolori;
            set
            {
                prefissobarcodetagliecolori = value;
                OnPropertyChanged("PrefissoBarCodeTaglieColori");
            }
        }
        /// <summary>
        /// Always null; per-field messages come only from the indexer.
        /// </summary>
        public string Error
        {
            get
            {
                return null;
            }
        }
        /// <summary>
        /// Each lookup re-checks all three required fields, so IsValid reflects the whole object,
        /// not just columnName. Example: with Tipo "C", Codice "" and Descrizione "Rosso", asking
        /// for "Tipo" returns null but IsValid ends false, while asking for "Codice" returns "Campo
        /// obbligatorio".
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string Messaggio = "Campo obbligatorio";
                string Risultato = null;
                if (string.IsNullOrEmpty(this.Tipo))
                {
                    IsValid = false;
                    // The message is returned only for the column being asked about, so each bound
                    // field shows bridator own error.
                    if (columnName == "Tipo")
                        Risultato = Messaggio;
                }
                if (string.IsNullOrEmpty(this.Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        Risultato = Messaggio;
                }
                // Descrizione is required even for Tipo "T", whose description Aggiorna replaces
                // with Codice on save. A "T" row therefore still needs some text in Descrizione to
                // pass validation before it reaches the provider.
                if (string.IsNullOrEmpty(this.Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        Risultato = Messaggio;
                }
                return Risultato;
            }
        }
    }
}
