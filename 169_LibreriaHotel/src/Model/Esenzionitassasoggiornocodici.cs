/*
 * Links a Codice to a CodiceComune and a CodiceRiduzione. All three strings are required: the
 * indexer checks each one on every call and leaves IsValid false if any is null or empty. It
 * returns "Campo obbligatorio" only when the column asked about is one of the empty ones.
 */
using Libreria;
using System.ComponentModel;

namespace LibreriaHotel.Model
{
    public class Esenzionitassasoggiornocodici : ZENRELORModel, IDataErrorInfo
    {
        private string codice;
        private string codicecomune;

        private string codiceriduzione;





        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }


        /// <summary>
        /// The setter stores any string; the length attribute is not checked here.
        /// </summary>
        [LunghezzaMax(4)]
        public string CodiceComune
        {
            get { return codicecomune; }
            set { codicecomune = value; OnPropertyChanged("CodiceComune"); }
        }





        [LunghezzaMax(10)]
        public string CodiceRiduzione
        {
            get { return codiceriduzione; }
            set { codiceriduzione = value; OnPropertyChanged("CodiceRiduzione"); }
        }









        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // Reset first. With only CodiceComune empty, a call for "Codice" returns null yet
                // IsValid ends up false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string sRet = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        sRet = msg;
                }
                if (string.IsNullOrEmpty(CodiceComune))
                {
                    IsValid = false;
                    if (columnName == "CodiceComune")
                        sRet = msg;
                }
                if (string.IsNullOrEmpty(CodiceRiduzione))
                {
                    IsValid = false;
                    if (columnName == "CodiceRiduzione")
                        sRet = msg;
                }

                return sRet;
            }
        }

    }
}
