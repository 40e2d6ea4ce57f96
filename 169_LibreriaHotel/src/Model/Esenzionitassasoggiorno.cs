/*
 * Describes one exemption of the kind listed in the tourist-tax settings' ListaEsenzioni. It holds
 * a code, a description, a percentage, an optional age band and a reduction code, and reports
 * missing fields through IDataErrorInfo. The indexer checks Codice, Descrizione and Percentuale on
 * every call, sets IsValid for the whole record and returns a message only for the column asked
 * about. CodiceRiduzione and both ends of the age band are never checked.
 */
using System;
using Libreria;
using System.ComponentModel;

namespace LibreriaHotel.Model
{
    public class Esenzionitassasoggiorno : ZENRELORModel, IDataErrorInfo
    {
        private string codice;
        private string descrizione;
        private decimal percentuale;
        private Nullable<int> fasciaannida;
        private Nullable<int> fasciaannia;

        private string codiceriduzione;





        [LunghezzaMax(10)]
        public string Codice
        {
            get { return codice; }
            set { codice = value; OnPropertyChanged("Codice"); }
        }


        [LunghezzaMax(50)]
        public string Descrizione
        {
            get { return descrizione; }
            set { descrizione = value; OnPropertyChanged("Descrizione"); }
        }

        /// <summary>
        /// The indexer treats 0 as missing, so a zero-percent exemption is always reported invalid.
        /// </summary>
        [CifreIntere(3)]
        [CifreDecimali(2)]
        public decimal Percentuale
        {
            get { return percentuale; }
            set { percentuale = value; OnPropertyChanged("Percentuale"); }
        }

        /// <summary>
        /// Either end of the age band may be null, and the two ends are not compared here.
        /// </summary>
        [CifreIntere(2)]
        public Nullable<int> FasciaAnniDa
        {
            get { return fasciaannida; }
            set { fasciaannida = value; OnPropertyChanged("FasciaAnniDa"); }
        }

        [CifreIntere(2)]
        public Nullable<int> FasciaAnniA
        {
            get { return fasciaannia; }
            set { fasciaannia = value; OnPropertyChanged("FasciaAnniA"); }
        }







        /// <summary>
        /// Always null; messages come only from the per-column indexer.
        /// </summary>
        public string Error
        {
            get { return null; }
        }
        public string this[string columnName]
        {
            get
            {
                // Reset, then cleared by any failing check. Example: with Codice empty and
                // Descrizione filled, a call for "Descrizione" returns null but leaves IsValid
                // false.
                IsValid = true;
                string msg = "Campo obbligatorio";
                string sRet = null;
                if (string.IsNullOrEmpty(Codice))
                {
                    IsValid = false;
                    if (columnName == "Codice")
                        sRet = msg;
                }
                if (string.IsNullOrEmpty(Descrizione))
                {
                    IsValid = false;
                    if (columnName == "Descrizione")
                        sRet = msg;
                }
                if (Percentuale == 0)
                {
                    IsValid = false;
                    if (columnName == "Percentuale")
                        sRet = msg;
                }
                return sRet;
            }
        }
        public string CodiceRiduzione
        {
            get { return codiceriduzione; }
            set { codiceriduzione = value; OnPropertyChanged("CodiceRiduzione"); }
        }


    }
}
