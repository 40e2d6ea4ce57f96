/*
 * Holds per-cantiere hour and amount figures, linked by an int IdDatiEdiliLavoratore and an
 * IdCommessa. Every setter stores its value and calls the base class's OnPropertyChanged with the
 * property's name. The class implements IDataErrorInfo, but its indexer checks no field, so
 * lookups report no error and leave IsValid true.
 */
using Libreria;
using System.ComponentModel;

namespace Edilizia.Model
{
    public class Datiedililavorocantiere : ZENRELORModel, IDataErrorInfo
    {
        
        /// <summary>
        /// The strings in this class carry no length attribute and may be null.
        /// </summary>
        private string codiceinternocantiere;
        public string CodiceInternoCantiere
        {
            get
            {
                return codiceinternocantiere;
            }
            set
            {
                codiceinternocantiere = value;
                base.OnPropertyChanged("CodiceInternoCantiere");
            }
        }
        private decimal? imponibilprinevane;

        /// <summary>
        /// A nullable decimal with no digit attributes, unlike the amounts further down.
        /// </summary>
        public decimal? ImponibilprineVane
        {
            get
            {
                return imponibilprinevane;
            }
            set
            {
                imponibilprinevane = value;
                base.OnPropertyChanged("ImponibilprineVane");
            }
        }
        private int id;

        public int Id
        {
            get { return id; }
            set { id = value; base.OnPropertyChanged("Id"); }
        }
        private int iddatiedililavoratore;

        /// <summary>
        /// Unlike in the malattia and recupprevcompl models, this class's indexer does not flag a 0
        /// here.
        /// </summary>
        public int IdDatiEdiliLavoratore
        {
            get { return iddatiedililavoratore; }
            set { iddatiedililavoratore = value; base.OnPropertyChanged("IdDatiEdiliLavoratore"); }
        }
        private int idcommessa;

        public int IdCommessa
        {
            get { return idcommessa; }
            set { idcommessa = value; base.OnPropertyChanged("IdCommessa"); }
        }
        private int? numerocantiere;

        /// <summary>
        /// Null when no number has been assigned; being an int?, it can be told apart from 0.
        /// </summary>
        public int? NumeroCantiere
        {
            get { return numerocantiere; }
            set { numerocantiere = value; base.OnPropertyChanged("NumeroCantiere"); }
        }
        private bool? cantiereprevalente;

        /// <summary>
        /// A three-state flag; the setter accepts null, true or false.
        /// </summary>
        [CifreIntere(1)]
        public bool? CantierePrevalente
        {
            get { return cantiereprevalente; }
            set { cantiereprevalente = value; base.OnPropertyChanged("CantierePrevalente"); }
        }
        private decimal? oreordinarie;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreOrdinarie
        {
            get { return oreordinarie; }
            set { oreordinarie = value; base.OnPropertyChanged("OreOrdinarie"); }
        }
        private decimal? orefestivita;

        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? OreFestivita
        {
            get { return orefestivita; }
            set { orefestivita = value; base.OnPropertyChanged("OreFestivita"); }
        }
        private decimal? imponibilegnf;

        /// <summary>
        /// ImponibileGNF, ImponibileContributivo, AccantonamentoGNF and AccantonamentoFerie match
        /// names and attributes in Datiedililavoratore, but nothing here sums them or copies them
        /// from one class to the other.
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileGNF
        {
            get { return imponibilegnf; }
            set { imponibilegnf = value; base.OnPropertyChanged("ImponibileGNF"); }
        }
        private decimal? imponibilecontributivo;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? ImponibileContributivo
        {
            get { return imponibilecontributivo; }
            set { imponibilecontributivo = value; base.OnPropertyChanged("ImponibileContributivo"); }
        }
        private decimal? accantonamentognf;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoGNF
        {
            get { return accantonamentognf; }
            set { accantonamentognf = value; base.OnPropertyChanged("AccantonamentoGNF"); }
        }
        private decimal? accantonamentoferie;

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal? AccantonamentoFerie
        {
            get { return accantonamentoferie; }
            set { accantonamentoferie = value; base.OnPropertyChanged("AccantonamentoFerie"); }
        }
        #region IDataErrorInfo Membri di

        /// <summary>
        /// Always null, so no record-level message is offered.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                // With no checks following, each lookup leaves IsValid true and returns null for
                // every column, including Id and IdDatiEdiliLavoratore when they are 0.
                IsValid = true;

                string err = "Campo obbligatorio";
                string msg = null;

                return msg;
            }
        }

        #endregion
        private string descrizionecantiere;

        public string DescrizioneCantiere
        {
            get
            {
                return descrizionecantiere;
            }
            set
            {
                descrizionecantiere = value;
                base.OnPropertyChanged("DescrizioneCantiere");
            }
        }

        private int idprovincia;

        /// <summary>
        /// Non-nullable, so a new instance holds 0 until a value is assigned; nothing here treats 0
        /// as missing.
        /// </summary>
        public int IdProvincia
        {
            get
            {
                return idprovincia;
            }
            set
            {
                idprovincia = value;
                base.OnPropertyChanged("IdProvincia");
            }
        }

    }
}
