using System;

namespace ClientiInterno.Model
{
    /// <summary>
    /// One row of the customer fee report. Only swSelezione raises change notification; the other
    /// properties are plain data.
    /// </summary>
    public class Stampa : Libreria.ZENRELORModel
    {
        #region PROPRIETA'
        /// <summary>
        /// NUMERO DELLA LICENZA D'USO CLIENTE
        /// </summary>
        public short LicenzaUso { get; set; }
        /// <summary>
        /// NOME DELL'AZIENDA CLIENTE
        /// </summary>
        public string Cliente { get; set; }
        /// <summary>
        /// IDENTIFICATIVO DELL'AGENTE CLIENTE
        /// </summary>
        public int? Agente { get; set; }
        /// <summary>
        /// IMPONIBILE CONTRATTO + IMPONIBILE LOCAZIONE + IMPONIBILE CONTRATTO FE
        /// </summary>
        public decimal ImportoTotale { get; set; }
        /// <summary>
        /// RECORDSET DB/TABELLA EMP IN LOCALI O STUDIOCP/ OCCURSERS DB N0407 IN NETOP
        /// </summary>
        public int? NumeroCedolini { get; set; }
        /// <summary>
        /// DATA SCADENZA DEL CONTRATTO
        /// </summary>
        public DateTime? DataScadenzaContratto { get; set; }
        /// <summary>
        /// TIPO DI FATTURAZIONE
        /// </summary>
        public string TipoFatturazione { get; set; }
        /// <summary>
        /// CONDIZIONE PAGAMENTO
        /// </summary>
        public string CondizionePagamento { get; set; }
        /// <summary>
        /// TOTALE CANONI (CON SCONTO SE PRESENTE)
        /// </summary>
        public decimal TotaleCanone { get; set; }
        /// <summary>
        /// IDENTIFICATIVO ARTICOLO (PRODOTTO)
        /// </summary>
        public int IdArticolo { get; set; }
        /// <summary>
        /// CODICE ARTICOLO (PRODOTTO)
        /// </summary>
        public string CodiceArticolo { get; set; }
        /// <summary>
        /// DESCRIZIONE ARTICOLO (PRODOTTO)
        /// </summary>
        public string DescrizioneArticolo { get; set; }

        /// <summary>
        /// Share of the contract amount for this row, non-nullable so it is zero when absent.
        /// </summary>
        public decimal QuotaContratto { get; set; }

        /// <summary>
        /// Null when the contract has no discount, which keeps it distinct from a zero discount.
        /// </summary>
        public decimal? ScontoContratto { get; set; }
        /// <summary>
        /// DATA DECORRENZA DEL CONTRATTO
        /// </summary>
        public DateTime? Decorrenza { get; set; }
        /// <summary>
        /// DATA SCADENZA DEL CONTRATTO
        /// </summary>
        public DateTime? DataScadenza { get; set; }
        /// <summary>
        /// IMPORTO LICENZE (PRODOTTI)
        /// </summary>
        public decimal? ImportoLicenza { get; set; }
        /// <summary>
        /// IMPORTO CANONI (PRODOTTI)
        /// </summary>
        public decimal? ImportoCanone { get; set; }
        /// <summary>
        /// IMPORTO CANONI SCONTI (PRODOTTI)
        /// </summary>
        public decimal? ImportoCanoneSconto { get; set; }
        /// <summary>
        /// IMPORTO FATTURA ELETTRONICA (PRODOTTI)
        /// </summary>
        public decimal? ImportoFE { get; set; }
        /// <summary>
        /// Backs the selection flag, so that ticking a row in a multi-select grid updates the
        /// binding.
        /// </summary>
        private bool swselezione;
        /// <summary>
        /// PER MULTISELEZIONE DA VB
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
        /// DESCRIZIONE 
        /// </summary>
        public string DescrizioneOrdinamento { get; set; }
        /// <summary>
        /// ID ANAGRAFICA
        /// </summary>
        public int IdAnagrafica { get; set; }
        #endregion

    }
}
