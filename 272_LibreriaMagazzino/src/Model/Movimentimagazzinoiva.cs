/*
 * Bindable row whose setters store a backing field and call OnPropertyChanged with the property
 * name. Unlike in Movimentimagazzinoconti, Imponibile here is a stored value, not a computed one,
 * and no setter notifies any other property. The IDataErrorInfo indexer sets the inherited IsValid
 * flag to true and returns null for every column, so no field is ever reported invalid.
 */
using System.ComponentModel;
using System.Windows;

using Libreria;

using System.Windows.Threading;
using System.Windows.Media.Animation;



namespace LibreriaMagazzino.Model
{
    /// <summary>
    /// Implements IDataErrorInfo, but validation here always passes.
    /// </summary>
    public class Movimentimagazzinoiva : ZENRELORModel, IDataErrorInfo
    {

        private int id;

        private int idmovimentimagazzino;

        private string codiceiva;

        private string tiporigoiva;

        /// <summary>
        /// Imponibile, Imposta and SoloImposta are independent stored decimals; nothing in this
        /// class derives one from another, so setting one leaves the others unchanged.
        /// </summary>
        private decimal imponibile;

        private decimal imposta;

        private decimal soloimposta;

        /// <summary>
        /// SpeseAccessorie is the only nullable amount; it reads null until set, while the others
        /// read 0.
        /// </summary>
        private decimal? speseaccessorie;

        /// <summary>
        /// Not set from TipoRigoIva anywhere in this class; the two are assigned independently.
        /// </summary>
        private string descrizionetiporigoiva;

        public int Id
        {

            get { return id; }
            set 
            { 
                id = value;
                OnPropertyChanged("Id"); 
            }

        }

        public int IdMovimentiMagazzino
        {

            get { return idmovimentimagazzino; }
            set 
            { 
                idmovimentimagazzino = value;
                OnPropertyChanged("IdMovimentiMagazzino"); 
            }

        }

        [LunghezzaMax(10)]
        public string CodiceIva
        {

            get { return codiceiva; }
            set 
            { 
                codiceiva = value;
                OnPropertyChanged("CodiceIva"); 
            }

        }

        [LunghezzaMax(1)]
        public string TipoRigoIva
        {

            get { return tiporigoiva; }
            set 
            { 
                tiporigoiva = value;
                OnPropertyChanged("TipoRigoIva"); 
            }

        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Imponibile
        {

            get { return imponibile; }
            set 
            { 
                imponibile = value;
                OnPropertyChanged("Imponibile"); 
            }

        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Imposta
        {

            get { return imposta; }
            set 
            { 
                imposta = value;
                OnPropertyChanged("Imposta"); 
            }

        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal SoloImposta
        {
            get { return soloimposta; }
            set
            {
                soloimposta = value;
                OnPropertyChanged("SoloImposta");
            }
        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal? SpeseAccessorie
        {

            get { return speseaccessorie; }
            set 
            { 
                speseaccessorie = value;
                OnPropertyChanged("SpeseAccessorie"); 
            }

        }

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null, so there is no object-level error text.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Never sets IsValid to false, so after any query the object reports itself valid whatever
        /// its values.
        /// </summary>
        public string this[string columnName]
        {

            get
            {
                // Indica che nella classe non è presente alcun errore
                IsValid = true;
    
                // Variabile d'appoggio
                string szErrore = null;

                return szErrore;
            }
        }

        #endregion

        #region Campi calcolati

        /// <summary>
        /// Plain stored text; no property in this class derives it.
        /// </summary>
        public string DescrizioneTipoRigoIva
        {
            get { return descrizionetiporigoiva; }
            set
            {
                descrizionetiporigoiva = value;
                OnPropertyChanged("DescrizioneTipoRigoIva");
            }
        }

        #endregion

    }

}
