/*
 * Bindable model of one table header: code, effective date, the two deduction amounts, the column
 * count, and the percentage and fixed increments that RicalcolaValore uses beyond the last stored
 * column. Each setter raises OnPropertyChanged, and the IDataErrorInfo indexer checks Id and
 * Tabella.
 */
using Libreria;
using System;
using System.ComponentModel;


namespace LibreriaPaghe.TabelleAnf.Model
{
    public class Anftestata : ZENRELORModel, IDataErrorInfo
    {
        int id;
        string tabella;
        DateTime decorrenza;
        /// <summary>
        /// Valoreadetrarre2 is deducted for each surplus column. Valoreadetrarre1 matters only with
        /// one child, where the difference between the two is added back.
        /// </summary>
        decimal? valoreadetrarre1;
        decimal? valoreadetrarre2;
        /// <summary>
        /// Count of stored ValoreN columns; RicalcolaValore extrapolates past it and needs it to
        /// have a value.
        /// </summary>
        int? numerocolonne;
        /// <summary>
        /// Whole-number percentage; only a positive value enables both increments in
        /// RicalcolaValore.
        /// </summary>
        int? incrementopercentuale;
        decimal? incrementoimporto;

        #region CampiPubblici

        public int Id
        {
            get => id;
            set { id = value; OnPropertyChanged(); }
        }

        [LunghezzaMax(3)]
        public string Tabella
        {
            get => tabella;
            set { tabella = value; OnPropertyChanged(); }
        }

        public DateTime Decorrenza
        {
            get => decorrenza;
            set { decorrenza = value; OnPropertyChanged(); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Valoreadetrarre1
        {
            get => valoreadetrarre1;
            set { valoreadetrarre1 = value; OnPropertyChanged(); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? Valoreadetrarre2
        {
            get => valoreadetrarre2;
            set { valoreadetrarre2 = value; OnPropertyChanged(); }
        }

        public int? NumeroColonne
        {
            get => numerocolonne;
            set { numerocolonne = value; OnPropertyChanged(); }
        }

        public int? IncrementoPercentuale
        {
            get => incrementopercentuale;
            set { incrementopercentuale = value; OnPropertyChanged(); }
        }

        [CifreIntere(2)]
        [CifreDecimali(2)]
        public decimal? IncrementoImporto
        {
            get => incrementoimporto;
            set { incrementoimporto = value; OnPropertyChanged(); }
        }

        #endregion CampiPubblici

        #region Convalida
        /// <summary>
        /// No object-level message; errors come through the indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is recomputed on each lookup, so Id 0 or an empty code marks the whole
                // header invalid whatever column is asked for.
                IsValid = true;

                var obbligatorio = "Campo obbligatorio";
                string esito = null;
                if (Id == 0)
                {
                    IsValid = false;
                    if (columnName == "Id") { esito = obbligatorio; };
                };
                if (string.IsNullOrEmpty(Tabella))
                {
                    IsValid = false;
                    if (columnName == "Tabella") { esito = obbligatorio; };
                };
                if (Decorrenza == null)
                {
                    IsValid = false;
                    if (columnName == "Decorrenza") { esito = obbligatorio; };
                };

                return esito;
            }
        }
        #endregion Convalida

    }
}
