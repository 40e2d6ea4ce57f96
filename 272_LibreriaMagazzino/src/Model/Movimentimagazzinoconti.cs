/*
 * Bindable row whose setters store a field and call OnPropertyChanged. Imponibile is computed on
 * each read from Importo, Sconto and TipoRigoConti, and the Sconto setter also notifies Imponibile
 * so that a bound total refreshes. The IDataErrorInfo indexer sets the inherited IsValid flag to
 * true and returns null for every column, so no field is ever reported as invalid.
 */
using System.ComponentModel;
using System.Windows;
using Libreria;
using System.Windows.Threading;


namespace LibreriaMagazzino.Model
{
    public class Movimentimagazzinoconti : ZENRELORModel, IDataErrorInfo
    {

        private int id;

        private int idmovimentimagazzino;

        /// <summary>
        /// Nullable, so a row may have no linked id; unlike the other ids it reads null, not 0,
        /// when unset.
        /// </summary>
        private int? idsottoconto;

        private string tiporigoconti;

        private decimal importo;

        private decimal sconto;

        private string codiceiva;

        private string descrizioneconto;

        private string descrizionetiporigoconti;

        private decimal imponibile;

        private bool swinput;

        private decimal? speseaccessorie;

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

        public int? IdSottoconto
        {

            get { return idsottoconto; }
            set
            {
                idsottoconto = value;
                OnPropertyChanged("IdSottoconto");
            }

        }

        [LunghezzaMax(1)]
        public string TipoRigoConti
        {

            get { return tiporigoconti; }
            set 
            { 
                tiporigoconti = value;
                OnPropertyChanged("TipoRigoConti"); 
            }

        }

        [CifreIntere(8)]
        [CifreDecimali(2)]
        public decimal Importo
        {

            get { return importo; }
            set 
            { 
                importo = value;
                OnPropertyChanged("Importo"); 
            }

        }

        [CifreIntere(5)]
        [CifreDecimali(2)]
        public decimal Sconto
        {

            get { return sconto; }
            set
            {
                sconto = value;
                OnPropertyChanged("Sconto");
                // Imponibile depends on Sconto, so bindings on it must be told to re-read it here.
                OnPropertyChanged("Imponibile");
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

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null, so there is no object-level error.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// IsValid is reset to true on every call and never set to false here, so this class never
        /// reports an error.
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
        /// Display text from here on; Imponibile is the only value in this section that is computed
        /// from other properties.
        /// </summary>
        public string DescrizioneConto
        {
            get { return descrizioneconto; }
            set 
            { 
                descrizioneconto = value;
                OnPropertyChanged("DescrizioneConto"); 
            }

        }

        public string DescrizioneTipoRigoConti
        {
            get { return descrizionetiporigoconti; }
            set
            {
                descrizionetiporigoconti = value;
                OnPropertyChanged("DescrizioneTipoRigoConti");
            }

        }

        /// <summary>
        /// Starts from Importo, subtracts Sconto when it is nonzero, then forces 0 when
        /// TipoRigoConti is exactly "V" (case-sensitive). Example: Importo 100.00 and Sconto 15.00
        /// give 85.00; the same row with TipoRigoConti "V" gives 0.00; Sconto 120.00 gives -20.00,
        /// because nothing clamps the result.
        /// </summary>
        public decimal Imponibile
        {
            get
            {
                imponibile = Importo;

                if (Sconto != 0.0m)
                    imponibile = imponibile - Sconto;

                if (TipoRigoConti == "V")
                    imponibile = 0.0m;

                return imponibile;
            }
            set
            {
                imponibile = value;
                OnPropertyChanged("Imponibile");
            }
        }

        public bool swInput
        {
            get { return swinput; }
            set
            {
                swinput = value;
                OnPropertyChanged("swInput");
            }
        }

        /// <summary>
        /// Nullable, and not used by the Imponibile calculation.
        /// </summary>
        public decimal? SpeseAccessorie
        {
            get { return speseaccessorie; }
            set
            {
                speseaccessorie = value;
                OnPropertyChanged("SpeseAccessorie");
            }
        }


        #endregion

    }

}
