/*
 * Models one record under a position. The position is referenced twice, by the IdInailPosizioni
 * int and by the InailPosizioni object. The record holds a tax code, a date span, amounts and a
 * collection of per-year Aziendeinailartigianianno rows. The constructor fills DatiAnnuali with an
 * empty ObservableCollection, so the list can be used right after construction. Validation goes
 * through IDataErrorInfo: each indexer call recomputes IsValid over all three required fields,
 * then returns a message only for the column asked about.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Controls;

namespace Aziende.Model
{
    public class Aziendeinailartigiani : ZENRELORModel, IDataErrorInfo
    {
        private int id = default(int);
        /// <summary>
        /// Id
        /// </summary>
        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        /// <summary>
        /// IdInailPosizioni and InailPosizioni are set separately. Assigning one never updates the
        /// other, so callers must keep them matching.
        /// </summary>
        private int idinailposizioni = default(int);
        /// <summary>
        /// IdInailPosizioni
        /// </summary>
        public int IdInailPosizioni
        {
            get { return idinailposizioni; }
            set { idinailposizioni = value; OnPropertyChanged("IdInailPosizioni"); }
        }

        private Aziendeinailposizioni inailposizioni = null;
        /// <summary>
        /// InailPosizioni
        /// </summary>
        public Aziendeinailposizioni InailPosizioni
        {
            get { return inailposizioni; }
            set { inailposizioni = value; OnPropertyChanged("InailPosizioni"); }
        }

        private string codicefiscale = default(string);
        /// <summary>
        /// CodiceFiscale
        /// </summary>
        [LunghezzaMax(16)]
        public string CodiceFiscale
        {
            // CodiceFiscale is stored as given under a LunghezzaMax(16) tag. The indexer only
            // checks that it is not null or empty.
            get { return codicefiscale; }
            set { codicefiscale = value; OnPropertyChanged("CodiceFiscale"); }
        }

        private DateTime? datainizio = default(DateTime?);
        /// <summary>
        /// DataInizio
        /// </summary>
        public DateTime? DataInizio
        {
            get { return datainizio; }
            set { datainizio = value; OnPropertyChanged("DataInizio"); }
        }

        private DateTime? datafine = default(DateTime?);
        /// <summary>
        /// DataFine
        /// </summary>
        public DateTime? DataFine
        {
            get { return datafine; }
            set { datafine = value; OnPropertyChanged("DataFine"); }
        }

        private int retribuzioneconvenzionale = default(int);
        /// <summary>
        /// RetribuzioneConvenzionale
        /// </summary>
        public int RetribuzioneConvenzionale
        {
            // RetribuzioneConvenzionale is a whole-number int with no attribute. Its default is 0,
            // and the indexer treats 0 as missing.
            get { return retribuzioneconvenzionale; }
            set { retribuzioneconvenzionale = value; OnPropertyChanged("RetribuzioneConvenzionale"); }
        }

        private decimal premio = default(decimal);
        /// <summary>
        /// Premio
        /// </summary>
        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Premio
        {
            // Premio carries CifreIntere(5) and CifreDecimali(2). Its default of 0 counts as
            // missing in the indexer.
            get { return premio; }
            set { premio = value; OnPropertyChanged("Premio"); }
        }

        private decimal? riduzionel1472013 = default(decimal?);
        /// <summary>
        /// RiduzioneL1472013
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal? RiduzioneL1472013
        {
            get { return riduzionel1472013; }
            set { riduzionel1472013 = value; OnPropertyChanged("RiduzioneL1472013"); }
        }

        private bool? swriduzioneautotrasporto = default(bool?);
        /// <summary>
        /// swRiduzioneAutotrasporto
        /// </summary>
        public bool? swRiduzioneAutotrasporto
        {
            get { return swriduzioneautotrasporto; }
            set { swriduzioneautotrasporto = value; OnPropertyChanged("swRiduzioneAutotrasporto"); }
        }

        #region Test dei valori in ingresso

        /// <summary>
        /// Error always returns null, so no object-level message is ever reported.
        /// </summary>
        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // IsValid is set to true at the start of every call. Any failing check below
                // clears it, whatever columnName is. Asking about "Premio" when only CodiceFiscale
                // is empty therefore returns null yet leaves IsValid false.
                IsValid = true;

                string _mess = "Campo obbligatorio";

                string _risultato = null;

                // IsNullOrEmpty flags null and "", but a string of spaces passes.
                if (String.IsNullOrEmpty(CodiceFiscale))
                {
                    IsValid = false;
                    if (columnName == "CodiceFiscale")
                        _risultato = _mess;
                }

                // Only exactly 0 is flagged; a value of -5 or 1 passes.
                if (RetribuzioneConvenzionale == 0)
                {
                    IsValid = false;
                    if (columnName == "RetribuzioneConvenzionale")
                        _risultato = _mess;
                }

                // Decimal comparison treats 0.00m as equal to 0, so it is flagged too.
                if (Premio == 0)
                {
                    IsValid = false;
                    if (columnName == "Premio")
                        _risultato = _mess;
                }


                // Null tells the binding that the requested column has no error. An unknown column
                // name also gets null.
                return _risultato;
            }
        }

        #endregion

        public Aziendeinailartigiani() : base()
        {
            // The list is assigned through the property, not the field, so OnPropertyChanged runs
            // once during construction.
            DatiAnnuali = new ObservableCollection<Aziendeinailartigianianno>();
        }

        /// <summary>
        /// Nothing in this class fills IdInailArtigiani on items added here; callers must link each
        /// row to this record's Id. The setter also accepts null, which replaces the collection
        /// built by the constructor.
        /// </summary>
        private ObservableCollection<Aziendeinailartigianianno> datiannuali = null;
        /// <summary>
        /// DatiAnnuali
        /// </summary>
        public ObservableCollection<Aziendeinailartigianianno> DatiAnnuali
        {
            get { return datiannuali; }
            set { datiannuali = value; OnPropertyChanged("DatiAnnuali"); }
        }

    }
}
