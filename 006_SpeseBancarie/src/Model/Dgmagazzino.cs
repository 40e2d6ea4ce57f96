/*
 * Holds the charge values edited on the screen as nullable decimals. Every setter raises a change
 * notification through the base ZENRELORModel's OnPropertyChanged, so bound controls refresh.
 * SpeseBancarieProvider moves the values to and from the database by copying them one by one.
 * Validation goes through IDataErrorInfo, whose members report no error for any property.
 */
using System.ComponentModel;
using Libreria;
using SpeseBancarie.VVModel;

using System.Windows.Controls;

namespace SpeseBancarie.Model
{
    /// <summary>
    /// Implements IDataErrorInfo, so WPF bindings with data error validation enabled query the
    /// indexer below for each bound property name.
    /// </summary>
    public class Dgmagazzino : ZENRELORModel, IDataErrorInfo
    {
        int id;
        /// <summary>
        /// Null in any of these fields means no value was entered. It is also the state of every
        /// field when the provider has just created the database row.
        /// </summary>
        decimal? speserbscaglione01;
        decimal? speserbscaglione02;
        decimal? speserbscaglione03;
        decimal? speserbspese01;
        decimal? speserbspese02;
        decimal? speserbspese03;
        decimal? speserbstessabanca;
        decimal? speserbaltrabanca;
        decimal? speseridstessabanca;
        decimal? speseridaltrabanca;
        decimal? spesetr;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }


        /// <summary>
        /// The three Scaglione properties take the attribute arguments 9 and 2. The other charge
        /// properties take 3 and 2, and SpeseTR takes 2 and 2.
        /// </summary>
        [CifreIntere(9), CifreDecimali(2)]
        public decimal? SpeseRBScaglione01
        {
            get { return speserbscaglione01; }
            set { speserbscaglione01 = value; OnPropertyChanged("SpeseRBScaglione01"); }
        }

        [CifreIntere(9), CifreDecimali(2)]
        public decimal? SpeseRBScaglione02
        {
            get { return speserbscaglione02; }
            set { speserbscaglione02 = value; OnPropertyChanged("SpeseRBScaglione02"); }
        }

        [CifreIntere(9), CifreDecimali(2)]
        public decimal? SpeseRBScaglione03
        {
            get { return speserbscaglione03; }
            set { speserbscaglione03 = value; OnPropertyChanged("SpeseRBScaglione03"); }
        }


        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBSpese01
        {
            get { return speserbspese01; }
            set { speserbspese01 = value; OnPropertyChanged("SpeseRBSpese01"); }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBSpese02
        {
            get { return speserbspese02; }
            set { speserbspese02 = value; OnPropertyChanged("SpeseRBSpese02"); }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBSpese03
        {
            get { return speserbspese03; }
            set { speserbspese03 = value; OnPropertyChanged("SpeseRBSpese03"); }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBStessaBanca
        {
            get { return speserbstessabanca; }
            set { speserbstessabanca = value; OnPropertyChanged("SpeseRBStessaBanca"); }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRBAltraBanca
        {
            get { return speserbaltrabanca; }
            set { speserbaltrabanca = value; OnPropertyChanged("SpeseRBAltraBanca"); }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRIDStessaBanca
        {
            get { return speseridstessabanca; }
            set { speseridstessabanca = value; OnPropertyChanged("SpeseRIDStessaBanca"); }
        }

        [CifreIntere(3), CifreDecimali(2)]
        public decimal? SpeseRIDAltraBanca
        {
            get { return speseridaltrabanca; }
            set { speseridaltrabanca = value; OnPropertyChanged("SpeseRIDAltraBanca"); }
        }


        /// <summary>
        /// SpeseTR has the smallest integer argument of all the charge properties, 2 against 3 or
        /// 9.
        /// </summary>
        [CifreIntere(2), CifreDecimali(2)]
        public decimal? SpeseTR
        {
            get { return spesetr; }
            set { spesetr = value; OnPropertyChanged("SpeseTR"); }
        }


        /// <summary>
        /// Returning null reports no error for the object as a whole.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Each call sets the inherited IsValid flag to true and returns null, whatever columnName
        /// asks for. So no property is ever flagged, and IsValid is true after any validation pass.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                IsValid = true;

                string vret = null;

                return vret;
            }
        }


    }
}
