/*
 * Models one year's row under Aziendeinailartigiani, linked back only by the IdInailArtigiani int,
 * with no reference to the parent object. It repeats the parent's RetribuzioneConvenzionale,
 * Premio and RiduzioneL1472013 fields with the same digit attributes. It validates through
 * IDataErrorInfo in the same way: every indexer call resets IsValid, rechecks Anno,
 * RetribuzioneConvenzionale and Premio against zero, and returns "Campo obbligatorio" only for the
 * column asked about.
 */
using Libreria;
using System.ComponentModel;
using System.Runtime.CompilerServices;

namespace Aziende.Model
{
    public class Aziendeinailartigianianno : ZENRELORModel, IDataErrorInfo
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
        /// Nothing here sets IdInailArtigiani. A row added to a parent's DatiAnnuali keeps 0 unless
        /// a caller assigns it.
        /// </summary>
        private int idinailartigiani = default(int);
        /// <summary>
        /// IdInailArtigiani
        /// </summary>
        public int IdInailArtigiani
        {
            get { return idinailartigiani; }
            set { idinailartigiani = value; OnPropertyChanged("IdInailArtigiani"); }
        }

        private int anno = default(int);
        /// <summary>
        /// Anno
        /// </summary>
        public int Anno
        {
            // Anno has no range check; only 0 is treated as missing, so 20 or -1 pass the indexer.
            get { return anno; }
            set { anno = value; OnPropertyChanged("Anno"); }
        }

        private int retribuzioneconvenzionale = default(int);
        /// <summary>
        /// RetribuzioneConvenzionale
        /// </summary>
        public int RetribuzioneConvenzionale
        {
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

        

        #region Test dei valori in ingresso

        public string Error => null;

        public string this[string columnName]
        {
            get
            {
                // A failing check clears IsValid regardless of columnName, so after any single
                // query the flag reflects the whole row.
                IsValid = true;

                string _mess = "Campo obbligatorio";

                string _risultato = null;

                if (Anno == 0)
                {
                    IsValid = false;
                    if (columnName == "Anno")
                        _risultato = _mess;
                }

                if (RetribuzioneConvenzionale == 0)
                {
                    IsValid = false;
                    if (columnName == "RetribuzioneConvenzionale")
                        _risultato = _mess;
                }

                // Premio of 0 or 0.00m is flagged; any other value, negative included, passes.
                if (Premio == 0)
                {
                    IsValid = false;
                    if (columnName == "Premio")
                        _risultato = _mess;
                }


                return _risultato;
            }
        }

        #endregion

        /// <summary>
        /// The constructor does nothing beyond the base constructor, so every field starts at its
        /// declared default.
        /// </summary>
        public Aziendeinailartigianianno() : base()
        {
        }

    }
}
