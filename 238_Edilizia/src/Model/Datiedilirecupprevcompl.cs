/*
 * Holds one record of nullable contribution amounts for an optional year and month, linked by
 * IdDatiEdiliLavoratore. Each setter stores its value and calls the base class's OnPropertyChanged
 * with the property's name. The indexer requires only that IdDatiEdiliLavoratore be nonzero.
 */
using System.ComponentModel;

namespace Edilizia.Model
{
    public class Datiedilirecupprevcompl: Libreria.ZENRELORModel, IDataErrorInfo
    {
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }
        private int iddatiedililavoratore;

        public int IdDatiEdiliLavoratore
        {
            get { return iddatiedililavoratore; }
            set { iddatiedililavoratore = value; base.OnPropertyChanged("IdDatiEdiliLavoratore"); }
        }
        private int? anno;

        /// <summary>
        /// Anno and Mese are int? here, unlike the int fields of Datiedililavoratore, so null is
        /// allowed and neither value is validated.
        /// </summary>
        public int? Anno
        {
            get { return anno; }
            set { anno = value; base.OnPropertyChanged("Anno"); }
        }
        private int? mese;

        public int? Mese
        {
            get { return mese; }
            set { mese = value; base.OnPropertyChanged("Mese"); }
        }
        private decimal? contributolavoratore;

        /// <summary>
        /// Both attributes sit in one bracket list. Their arguments match the ones on the
        /// same-named amounts in Datiedililavoratore.
        /// </summary>
        [Libreria.CifreIntere(5), Libreria.CifreDecimali(2)]
        public decimal? ContributoLavoratore
        {
            get { return contributolavoratore; }
            set { contributolavoratore = value; base.OnPropertyChanged("ContributoLavoratore"); }
        }
        private decimal? contributovolontario;

        [Libreria.CifreIntere(5), Libreria.CifreDecimali(2)]
        public decimal? ContributoVolontario
        {
            get { return contributovolontario; }
            set { contributovolontario = value; base.OnPropertyChanged("ContributoVolontario"); }
        }
        private decimal? contributoditta;

        [Libreria.CifreIntere(5), Libreria.CifreDecimali(2)]
        public decimal? ContributoDitta
        {
            get { return contributoditta; }
            set { contributoditta = value; base.OnPropertyChanged("ContributoDitta"); }
        }
        private decimal? quotatfr;

        [Libreria.CifreIntere(5), Libreria.CifreDecimali(2)]
        public decimal? QuotaTFR
        {
            get { return quotatfr; }
            set { quotatfr = value; base.OnPropertyChanged("QuotaTFR"); }
        }
        private decimal? rivalutazione;

        [Libreria.CifreIntere(5), Libreria.CifreDecimali(2)]
        public decimal? Rivalutazione
        {
            get { return rivalutazione; }
            set { rivalutazione = value; base.OnPropertyChanged("Rivalutazione"); }
        }
        #region IDataErrorInfo Membri di

        /// <summary>
        /// Always null; any message comes only from the indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // Example: with IdDatiEdiliLavoratore 0, asking for "Anno" gives IsValid false but
                // a null message, while asking for "IdDatiEdiliLavoratore" returns "Campo
                // obbligatorio".
                IsValid = true;

                string err = "Campo obbligatorio";
                string msg = null;

                if (IdDatiEdiliLavoratore == 0) { IsValid = false; if (columnName == "IdDatiEdiliLavoratore") msg = err; }

                return msg;
            }
        }

        #endregion


    }
}
