using System;

namespace ClientiInterno.Model
{
    /// <summary>
    /// DTO CONTENENTE PROPRIETA RELATIVE AI CONTRATTI ZENRELOR
    /// </summary>
    public class ContrattiZENRELOR : Libreria.ZENRELORModel
    {
        /// <summary>
        /// Backing field for the selection flag used in multi-select, which notifies bound views.
        /// </summary>
        private bool swselezione;
        /// <summary>
        /// DA USARE PER DEFINIRE LA SELEZIONE PER LA MULTISELEZIONE DA CLIENTI 
        /// </summary>
        public bool swSelezione
        {
            get { return swselezione; }
            set
            {
                swselezione = value;
                OnPropertyChanged("swSelezione");
            }
        }
        /// <summary>
        /// CODICE BREVE DEL PRODOTTO INSERITO NEL CONTRATTO
        /// </summary>
        public string CodiceProdotto { get; set; }
        /// <summary>
        /// DESCRIZIONE ESTESA DEL PRODOTTO INSERITO NEL CONTRATTO
        /// </summary>
        public string DescrizioneProdotto { get; set; }
        /// <summary>
        /// QUANTITA DA CONTRATTO
        /// </summary>
        private int quantitaprodotto;
        /// <summary>
        /// Raises change notification so edits to the quantity refresh the grid.
        /// </summary>
        public int QuantitaProdotto
        {
            get => quantitaprodotto; set
            {
                quantitaprodotto = value;
                OnPropertyChanged("QuantitaProdotto");
            }
        }
        /// <summary>
        /// IMPORTO DI LICENZA (PRODOTTI DI UN CONTRATTO)
        /// PER LE SUITE CONTROBUE O PRESENZE IL CORRISPETTIVO RISULTA DIVISO MA CON SOLO IL PODOTTO PRINCIPALE
        /// SE UN'AZIENDA HA ACQUISTATO PIU PRODOTTI DOVRA' VISUALIZZARNE I CANONI SUDDIVISI
        /// </summary>
        public decimal? ImportoLicenza { get; set; }
        /// <summary>
        /// DATA DI COMMUTAZIONE IN CANONE
        /// </summary>
        private DateTime? datacanone;
        /// <summary>
        /// Nullable: null means the licence has not yet been converted into a fee.
        /// </summary>
        public DateTime? DataCanone
        {
            get => datacanone; set
            {
                datacanone = value;
                OnPropertyChanged("DataCanone");
            }
        }
        /// <summary>
        /// IMPORTO MENSILE CANONE PER IL PRODOTTO
        /// </summary>
        private decimal? importocanone;
        /// <summary>
        /// Monthly fee. Null means no fee has been set, which is different from a zero amount.
        /// </summary>
        public decimal? ImportoCanone
        {
            get => importocanone; set
            {
                importocanone = value;
                OnPropertyChanged("ImportoCanone");
            }
        }
        /// <summary>
        /// INDICATORE CUI IL CLIENTE DOVRA' COMM ISCRIVERSI ALLA FE
        /// </summary>
        public DateTime? DataScadenza { get; set; }
    }
}
