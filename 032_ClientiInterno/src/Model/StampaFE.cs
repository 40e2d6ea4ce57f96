namespace ClientiInterno.Model
{
    /// <summary>
    /// Report row for customer e-invoicing usage in a single year. The flags are strings here,
    /// while FEAnno stores them as nullable bools.
    /// </summary>
    public class StampaFE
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
        /// PARTITA IVA DELL'AZIENDA CLIENTE
        /// </summary>
        public string PartitaIva { get; set; }
        /// <summary>
        /// DESCRIZIONE FE
        /// </summary>
        public string DescrizioneFE { get; set; }
        /// <summary>
        /// ANNO DI RIFERIMENTO PORTALE NON SESSIONE DI LAVORO
        /// </summary>
        public int Esercizio { get; set; }
        /// <summary>
        /// NUMERO DOCUMENTI CONCORDATO CON CLIENTE
        /// </summary>
        public int NumeroDocumenti { get; set; }
        /// <summary>
        /// IMPORTO CONCORDATO DA NOI CON CLIENTE
        /// </summary>
        public int NumeroDocumentiPortale { get; set; }
        /// <summary>
        /// DOCUMENTI UTILIZZATI DAL CLIENTE (PORTALE)
        /// </summary>
        public int NumeroDocumentiUtilizzati { get; set; }
        /// <summary>
        /// DOCUMENTI RIMANENTI CHE IL CLIENTE DEVE UTILIZZARE (PORTALE)
        /// </summary>
        public int NumeroDocumentiResidui { get; set; }
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE PUO INVIARE SOLO XML
        /// </summary>
        public string swSoloXml { get; set; }
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE PUO INVIARE XML O UTILIZZARE L'INVIO SIRIO
        /// </summary>
        public string swSoloInvio { get; set; }
        /// <summary>
        /// IMPORTO NIDIVIDUATO CON IL CONTRATTO ZENRELOR
        /// </summary>
        public decimal? ImportoFatturaZENRELOR { get; set; }
        /// <summary>
        /// TIPO DI PAGAMENTO CHE DEVE ESSERE UTILIZZATO 
        /// </summary>
        public string PagamentoZENRELOR { get; set; }
        /// <summary>
        /// CODICE SDI ASSEGNATO DAL FORNITORE
        /// </summary>
        public string CodiceSDI { get; set; }
        /// <summary>
        /// PORTALE CLIENTE CON OCS FORNITORE
        /// </summary>
        public string Portale { get; set; }
        /// <summary>
        /// FLAG CHE DETERMINA SE IL CLIENTE DEVE ESSERE INSERITO NELLE FATTURE DA INVIARE PER IL CONGUAGLIO
        /// </summary>
        public string Conguaglio { get; set; }
        /// <summary>
        /// ID ANAGRAFICA
        /// </summary>
        public int IdAnagrafica { get; set; }
        /// <summary>
        /// CODICE AZIENDA
        /// </summary>
        public string CodiceAzienda { get; set; }
        #endregion
    }
}
