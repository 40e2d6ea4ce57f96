/*
 * Dated set of quota values for one service. It holds an id, the IdServizio it belongs to, a
 * DataDecorrenza, and eight nullable decimals: four QuotaReparto and four QuotaBeverageReparto,
 * numbered 01 to 04. Each setter stores the value and calls OnPropertyChanged with the property's
 * name. No setter checks a value against its digit attributes.
 */
using System;

namespace Servizi.Model
{
    public class Serviziquote : Libreria.ZENRELORModel
    {
        private int id;
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id");  }
        }

        /// <summary>
        /// IdServizio is a plain int, so it holds 0 until it is set.
        /// </summary>
        private int idservizio;
        public int IdServizio
        {
            get { return idservizio; }
            set { idservizio = value; OnPropertyChanged("IdServizio"); }
        }

        /// <summary>
        /// DateTime is non-nullable, so an entry never given a date holds DateTime.MinValue rather
        /// than null.
        /// </summary>
        private DateTime datadecorrenza;
        public DateTime DataDecorrenza
        {
            get { return datadecorrenza; }
            set { datadecorrenza = value; OnPropertyChanged("DataDecorrenza"); }
        }
        /// <summary>
        /// Null keeps a quota unset, distinct from zero. All eight quotas carry the same
        /// CifreIntere(3) and CifreDecimali(2) pair, which has fewer integer digits than the
        /// CifreIntere(5) on the Listini prices.
        /// </summary>
        private decimal? quotareparto01;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaReparto01
        {
            get { return quotareparto01; }
            set { quotareparto01 = value; OnPropertyChanged("QuotaReparto01"); }
        }
        private decimal? quotareparto02;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaReparto02
        {
            get { return quotareparto02; }
            set { quotareparto02 = value; OnPropertyChanged("QuotaReparto02"); }
        }
        private decimal? quotareparto03;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaReparto03
        {
            get { return quotareparto03; }
            set { quotareparto03 = value; OnPropertyChanged("QuotaReparto03"); }
        }
        private decimal? quotareparto04;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaReparto04
        {
            get { return quotareparto04; }
            set { quotareparto04 = value; OnPropertyChanged("QuotaReparto04"); }
        }

        /// <summary>
        /// The beverage quotas mirror QuotaReparto01 to 04 one for one but are stored separately.
        /// Nothing here derives one group from the other or sums them.
        /// </summary>
        private decimal? quotabeveragereparto01;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaBeverageReparto01
        {
            get { return quotabeveragereparto01; }
            set { quotabeveragereparto01 = value; OnPropertyChanged("QuotaBeverageReparto01"); }
        }
        private decimal? quotabeveragereparto02;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaBeverageReparto02
        {
            get { return quotabeveragereparto02; }
            set { quotabeveragereparto02 = value; OnPropertyChanged("QuotaBeverageReparto02"); }
        }
        private decimal? quotabeveragereparto03;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaBeverageReparto03
        {
            get { return quotabeveragereparto03; }
            set { quotabeveragereparto03 = value; OnPropertyChanged("QuotaBeverageReparto03"); }
        }
        private decimal? quotabeveragereparto04;
        [Libreria.CifreIntere(3)]
        [Libreria.CifreDecimali(2)]
        public decimal? QuotaBeverageReparto04
        {
            get { return quotabeveragereparto04; }
            set { quotabeveragereparto04 = value; OnPropertyChanged("QuotaBeverageReparto04"); }
        }

    }
}
