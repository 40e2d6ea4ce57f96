/*
 * Bindable row whose setters store a field and call OnPropertyChanged with the property name. The
 * IDataErrorInfo indexer requires IdMovimentiMagazzinoArticoli and IdArticoloSostitutivo to be
 * nonzero. On each call it updates the inherited IsValid flag for the whole object and returns the
 * message only for the queried column.
 */
using Libreria;
using System.ComponentModel;


namespace LibreriaMagazzino.Model
{
    public class Movimentimagazzinodistinta : ZENRELORModel, IDataErrorInfo
    {

        /// <summary>
        /// Does nothing beyond running the base constructor; all fields start at their defaults, 0
        /// or null.
        /// </summary>
        public Movimentimagazzinodistinta()
        {
        }

        private int id;

        private int idmovimentimagazzinoarticoli;

        /// <summary>
        /// IdArticolo is nullable and unchecked, while IdArticoloSostitutivo is a plain int that
        /// must be nonzero to pass validation.
        /// </summary>
        private int? idarticolo;
        
        private int idarticolosostitutivo;

        private decimal? quantita;

        private string descrizionearticolo;
        private string descrizionearticolosostitutivo;

        #region Proprietà

        public int Id
        {
            get { return id; }
            set
            {
                id = value;
                OnPropertyChanged("Id");
            }

        }

        public int IdMovimentiMagazzinoArticoli
        {
            get { return idmovimentimagazzinoarticoli; }
            set
            {
                idmovimentimagazzinoarticoli = value;
                OnPropertyChanged("IdMovimentiMagazzinoArticoli");
            }

        }

        public int? IdArticolo
        {
            get { return idarticolo; }
            set { 
                idarticolo = value;
                OnPropertyChanged("IdArticolo");
            }
        }

        public int IdArticoloSostitutivo
        {
            get { return idarticolosostitutivo; }
            set
            {
                idarticolosostitutivo = value;
                OnPropertyChanged("IdArticoloSostitutivo");
            }
        }

        /// <summary>
        /// Nullable and not validated, so both null and 0 are accepted.
        /// </summary>
        [CifreIntere(4)]
        [CifreDecimali(5)]
        public decimal? Quantita
        {
            get { return quantita; }
            set
            {
                quantita = value;
                OnPropertyChanged("Quantita");
            }

        }

        #region Implementazione Generale delle Interfacce

        /// <summary>
        /// Always null; errors surface only per column.
        /// </summary>
        public string Error
        {
            get { return null; }
        }

        /// <summary>
        /// Example: with IdArticoloSostitutivo 0 and IdMovimentiMagazzinoArticoli 7, asking for
        /// "Quantita" returns null but IsValid ends false, while asking for "IdArticoloSostitutivo"
        /// returns the message.
        /// </summary>
        public string this[string columnName]
        {
            get
            {
                // Indica che nella classe non è presente alcun errore
                IsValid = true;

                #region Tooltip Features

                // Variabili d'appoggio
                string szMsgCampoObbligatorio = "Campo obbligatorio";
                string szErrore = null;

                if (IdMovimentiMagazzinoArticoli == 0)
                {
                    IsValid = false;
                    if (columnName == "IdMovimentiMagazzinoArticoli") szErrore = szMsgCampoObbligatorio;
                }
                // Zero counts as missing; negative ids pass.
                if (IdArticoloSostitutivo == 0)
                {
                    IsValid = false;
                    if (columnName == "IdArticoloSostitutivo") szErrore = szMsgCampoObbligatorio;
                }

                #endregion

                return szErrore;
            }
        }

        #endregion 

        #endregion

        #region Campi calcolati

        public string DescrizioneArticolo
        {
            get { return descrizionearticolo; }
            set
            {
                descrizionearticolo = value;
                OnPropertyChanged("DescrizioneArticolo");
            }
        }

        public string DescrizioneArticoloSostitutivo
        {
            get { return descrizionearticolosostitutivo; }
            set
            {
                descrizionearticolosostitutivo = value;
                OnPropertyChanged("DescrizioneArticoloSostitutivo");
            }
        }

        /// <summary>
        /// Auto-property with no change notification, unlike the other properties here, so bindings
        /// are not told when it changes.
        /// </summary>
        public int Rigo { get; set; }

        #endregion

    }

}
