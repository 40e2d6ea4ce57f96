/*
 * Holds one VAT breakdown row: a taxable amount and its tax under one VAT code, tied to document
 * IdCassa. The code exists both as the CodiceIva string and as an optional Codiciiva object in
 * Codiva, and the two are set separately. Validation requires IdCassa, a non-empty CodiceIva and a
 * non-zero Imponibile; Imposta is never checked.
 */
using Libreria;
using System.ComponentModel;

namespace CarteAddebito.Model
{
    public class Cassaiva : ZENRELORModel, IDataErrorInfo
    {
        private int id;
        private int idcassa;
        private string codiceiva;
        private decimal imponibile;
        private decimal? imposta;

        /// <summary>
        /// Independent of codiceiva; assigning Codiva does not change CodiceIva.
        /// </summary>
        private Codiciiva codiva;

        public int Id
        {
            get { return id; }
            set { id = value; OnPropertyChanged("Id"); }
        }

        public int IdCassa
        {
            get { return idcassa; }
            set { idcassa = value; OnPropertyChanged("IdCassa"); }
        }

        [LunghezzaMax(10)] 
        public string CodiceIva
        {
            get { return codiceiva; }
            set { codiceiva = value; OnPropertyChanged("CodiceIva"); }
        }

        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal Imponibile
        {
            get { return imponibile; }
            set { imponibile = value; OnPropertyChanged("Imponibile"); }
        }

        /// <summary>
        /// Nullable and never validated, and it is not computed from Imponibile or from any rate in
        /// this class.
        /// </summary>
        [CifreIntere(6)]
        [CifreDecimali(2)]
        public decimal? Imposta
        {
            get { return imposta; }
            set { imposta = value; OnPropertyChanged("Imposta"); }
        }

        #region IDataErrorInfo
        public string Error
        {
            get { return null; }
        }

        public string this[string columnName]
        {
            get
            {
                IsValid = true;
                string strMessage = "Campo obbligatorio";

                string result = null;

                if (IdCassa == 0)
                {
                    IsValid = false;

                    if (columnName == "IdCassa")
                        result = strMessage;
                }

                // Null and "" fail this check; a whitespace code passes.
                if (string.IsNullOrEmpty(CodiceIva))
                {
                    IsValid = false;

                    if (columnName == "CodiceIva")
                        result = strMessage;
                }

                // Only exactly zero is rejected, so a negative taxable amount passes.
                if (Imponibile == 0m)
                {
                    IsValid = false;

                    if (columnName == "Imponibile")
                        result = strMessage;
                }

                return result;
            }
        }
        #endregion

        /// <summary>
        /// All fields start at defaults, so a new row is invalid until IdCassa, CodiceIva and a
        /// non-zero Imponibile are set.
        /// </summary>
        public Cassaiva()
        {

        }

        public Codiciiva Codiva
        {
            get { return codiva; }
            set { codiva = value; OnPropertyChanged("Codiva"); }
        }
    }
}
