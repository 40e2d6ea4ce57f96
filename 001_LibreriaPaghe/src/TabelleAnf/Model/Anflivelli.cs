/*
 * Bindable model of one detail row: table code, effective date, level, income threshold Reddito,
 * seven nullable column amounts and ValoreAltro, with each setter raising OnPropertyChanged.
 * TabelleAnfProvider fills it from anflivelli entities and reads and writes the columns through
 * reflection by the names Valore1 to Valore7, so those names and their decimal? type must stay as
 * they are. The IDataErrorInfo indexer flags missing required fields and sets IsValid on every
 * lookup.
 */
using Libreria;
using System;
using System.ComponentModel;


namespace LibreriaPaghe.TabelleAnf.Model
{
    public class Anflivelli : ZENRELORModel, IDataErrorInfo
    {
        int id;
        string tabella;
        DateTime decorrenza;
        int livello;
        decimal reddito;
        /// <summary>
        /// A null column amount is treated as 0 by RicalcolaValore, which then skips all increments
        /// and deductions.
        /// </summary>
        decimal? valore1;
        decimal? valore2;
        decimal? valore3;
        decimal? valore4;
        decimal? valore5;
        decimal? valore6;
        decimal? valore7;
        /// <summary>
        /// The provider's copy code does not set ValoreAltro, so models built there leave it null.
        /// </summary>
        decimal? valorealtro;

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

        public int Livello
        {
            get => livello;
            set { livello = value; OnPropertyChanged(); }
        }

        /// <summary>
        /// Upper income bound of the level; CalcoloANF picks a row whose Reddito is at or above the
        /// given income.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Reddito
        {
            get => reddito;
            set { reddito = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore1
        {
            get => valore1;
            set { valore1 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore2
        {
            get => valore2;
            set { valore2 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore3
        {
            get => valore3;
            set { valore3 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore4
        {
            get => valore4;
            set { valore4 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore5
        {
            get => valore5;
            set { valore5 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore6
        {
            get => valore6;
            set { valore6 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Valore7
        {
            get => valore7;
            set { valore7 = value; OnPropertyChanged(); }
        }

        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ValoreAltro
        {
            get => valorealtro;
            set { valorealtro = value; OnPropertyChanged(); }
        }

        #endregion CampiPubblici

        #region Convalida
        /// <summary>
        /// No object-level message; all errors are reported per column through the indexer.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset and recomputed from all required fields on every lookup,
                // whatever column is asked for. It reflects the whole row, while the returned text
                // concerns only columnName.
                IsValid = true;

                var obbligatorio = "Campo obbligatorio";
                string esito = null;
                // Zero counts as missing for Id, Livello and Reddito, so an unsaved row still
                // holding Id 0 is invalid.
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
                if (Livello == 0)
                {
                    IsValid = false;
                    if (columnName == "Livello") { esito = obbligatorio; };
                };
                if (Reddito == 0)
                {
                    IsValid = false;
                    if (columnName == "Reddito") { esito = obbligatorio; };
                };

                return esito;
            }
        }
        #endregion Convalida

    }
}
