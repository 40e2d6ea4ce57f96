/*
 * Holds one sales/purchase line for data binding. Each property setter stores its value and raises
 * a change notification named after that property, and the constructor sets a default line type.
 * Through IDataErrorInfo it reports whether the description is filled in, keeping the outcome in
 * the inherited IsValid flag, which the indexer rewrites on every lookup.
 */
using Libreria;
using System;
using System.ComponentModel;

namespace LineeVenditeAcquisti.Model
{
    public class Lineavenditeacquisti : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private string descrizione;
        private string tipolinea;
        private string idivaart15;
        private string idivaarrotondamenti;
        private int? scidarrotondamenti;
        private int? scidmerci;
        private int? scidomaggio;
        private int? scidsconti;
        private int? scidcassa;
        private int? scidspeseimponibili;
        private int? scidspeseincasso;
        private int? scidspeseesenti;
        private int? scidspesetrasporto;
        private int? scidspeseimballo;

        /// <summary>
        /// Setters raise the notification on every assignment, even when the value has not changed.
        /// </summary>
        public int Id { get { return id; } set { id = value; OnPropertyChanged("Id"); } }
        /// <summary>
        /// The LunghezzaMax attributes give each string field a length limit: 50 here, 1 for
        /// TipoLinea and 10 for the two VAT codes.
        /// </summary>
        [Libreria.LunghezzaMax(50)]
        public string Descrizione { get { return descrizione; } set { descrizione = value; OnPropertyChanged("Descrizione"); } }
        [Libreria.LunghezzaMax(1)]
        public string TipoLinea { get { return tipolinea; } set { tipolinea = value; OnPropertyChanged("TipoLinea"); } }
        [Libreria.LunghezzaMax(10)]
        public string IdIvaArt15 { get { return idivaart15; } set { idivaart15 = value; OnPropertyChanged("IdIvaArt15"); } }
        [Libreria.LunghezzaMax(10)]
        public string IdIvaArrotondamenti { get { return idivaarrotondamenti; } set { idivaarrotondamenti = value; OnPropertyChanged("IdIvaArrotondamenti"); } }
        /// <summary>
        /// The sc-prefixed ids are nullable, so a line may leave any of them unset.
        /// </summary>
        public int? scIdArrotondamenti { get { return scidarrotondamenti; } set { scidarrotondamenti = value; OnPropertyChanged("scIdArrotondamenti"); } }
        public int? scIdMerci { get { return scidmerci; } set { scidmerci = value; OnPropertyChanged("scIdMerci"); } }
        public int? scIdOmaggio { get { return scidomaggio; } set { scidomaggio = value; OnPropertyChanged("scIdOmaggio"); } }
        public int? scIdSconti { get { return scidsconti; } set { scidsconti = value; OnPropertyChanged("scIdSconti"); } }
        public int? scIdCassa { get { return scidcassa; } set { scidcassa = value; OnPropertyChanged("scIdCassa"); } }
        public int? scIdSpeseImponibili { get { return scidspeseimponibili; } set { scidspeseimponibili = value; OnPropertyChanged("scIdSpeseImponibili"); } }
        public int? scIdSpeseIncasso { get { return scidspeseincasso; } set { scidspeseincasso = value; OnPropertyChanged("scIdSpeseIncasso"); } }
        public int? scIdSpeseEsenti { get { return scidspeseesenti; } set { scidspeseesenti = value; OnPropertyChanged("scIdSpeseEsenti"); } }
        public int? scIdSpeseTrasporto { get { return scidspesetrasporto; } set { scidspesetrasporto = value; OnPropertyChanged("scIdSpeseTrasporto"); } }
        public int? scIdSpeseImballo { get { return scidspeseimballo; } set { scidspeseimballo = value; OnPropertyChanged("scIdSpeseImballo"); } }
        /// <summary>
        /// A new line starts as a sale: TipoLinea is "V", which matches the Vendita entry in the
        /// view model's type list.
        /// </summary>
        public Lineavenditeacquisti() : base()
        {
            //imposta valori default
            TipoLinea = "V";
        }
        #region "validazione"

        /// <summary>
        /// Always null, so no object-level error is shown; checks run per column through the
        /// indexer.
        /// </summary>
        public string Error { get { return null; } }
        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed from scratch on every call and depends only on
                // Descrizione, whatever column is asked for. For example, asking for "TipoLinea"
                // while Descrizione is empty returns null but leaves IsValid false.
                IsValid = true;
                string obbligatorio = "Campo obbligatorio";
                string errore = null;

                if (String.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    // Only the Descrizione column receives the message, so the error appears on
                    // that field alone.
                    if (columnName == "Descrizione") errore = obbligatorio;
                }
                return errore;
            }
        }
        #endregion
    }
}
