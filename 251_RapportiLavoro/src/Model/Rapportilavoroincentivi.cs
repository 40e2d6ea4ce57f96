/*
 * A bindable record of incentive amounts for one relationship id, year and year-month. It also
 * implements IDataErrorInfo to report missing required fields. Its indexer recomputes the
 * inherited IsValid flag from three integer fields on every call and returns a message only for
 * the column asked about. IsValid therefore reflects the values as they stood at the latest query,
 * whatever column was asked.
 */
using Libreria;
using System.ComponentModel;

namespace RapportiLavoro.Model
{
    public class Rapportilavoroincentivi : Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;
        public int Id
        {
            get { return this.id; }
            set { this.id = value; this.OnPropertyChanged("Id"); }
        }

        private int idrapportolavoro;
        public int IdRapportoLavoro
        {
            get { return this.idrapportolavoro; }
            set { this.idrapportolavoro = value; this.OnPropertyChanged("IdRapportoLavoro"); }
        }

        private int anno;
        public int Anno
        {
            get { return this.anno; }
            set { this.anno = value; this.OnPropertyChanged("Anno"); }
        }

        private int annomese;
        public int AnnoMese
        {
            get { return this.annomese; }
            set { this.annomese = value; this.OnPropertyChanged("AnnoMese"); }
        }

        decimal? soglia;
        /// <summary>
        /// The digit limits are four integer and two decimal digits on every amount, except
        /// ContributiPieni, which has five integer digits.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? Soglia
        {
            get { return this.soglia; }
            set { this.soglia = value; this.OnPropertyChanged("Soglia"); }
        }

        decimal? contributipieni;
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ContributiPieni
        {
            get { return this.contributipieni; }
            set { this.contributipieni = value; this.OnPropertyChanged("ContributiPieni"); }
        }

        decimal? importocorrente;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoCorrente
        {
            get { return this.importocorrente; }
            set { this.importocorrente = value; this.OnPropertyChanged("ImportoCorrente"); }
        }

        decimal? creditoutilizzato;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? CreditoUtilizzato
        {
            get { return this.creditoutilizzato; }
            set { this.creditoutilizzato = value; this.OnPropertyChanged("CreditoUtilizzato"); }
        }

        string codice;
        /// <summary>
        /// LunghezzaMax(4) gives Codice a four-character limit.
        /// </summary>
        [LunghezzaMax(4)]
        public string Codice
        {
            get { return this.codice; }
            set { this.codice = value; this.OnPropertyChanged("Codice"); }
        }

        decimal? importoarretrati;
        [CifreIntere(4)]
        [CifreDecimali(2)]
        public decimal? ImportoArretrati
        {
            get { return this.importoarretrati; }
            set { this.importoarretrati = value; this.OnPropertyChanged("ImportoArretrati"); }
        }

        #region IDataErrorInfo
        public string Error
        {
            // Always null, so no object-level message is ever reported; only the indexer yields
            // messages.
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // IsValid is reset to true first and then cleared by any of the zero checks below,
                // whichever column is asked for.
                this.IsValid = true;
                string CAMPO_OBBLIGATORIO = "Campo obbligatorio";
                string result = null;
                // Zero counts as missing, since these ints can't be null. Example:
                // IdRapportoLavoro 12, Anno 0, a query for "IdRapportoLavoro": the result stays
                // null, but IsValid ends false because Anno is 0.
                if (IdRapportoLavoro == 0) { this.IsValid = false; if (columnName == "IdRapportoLavoro") result = CAMPO_OBBLIGATORIO; }
                if (Anno == 0) { IsValid = false; if (columnName == "Anno") result = CAMPO_OBBLIGATORIO; }
                if (this.AnnoMese == 0) { this.IsValid = false; if (columnName == "AnnoMese") result = CAMPO_OBBLIGATORIO; }

                return result;
            }
        }

        #endregion
    }

}
