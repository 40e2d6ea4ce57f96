using System;

namespace SituazioneScadenzeLottiMatricole.Model
{
    /// <summary>
    /// One row of a stock movement line with bridator lot, serial number and expiry, joined to item,
    /// depot and counterpart names.
    /// </summary>
    public class ListaMovimenti
    {
        public int Id { get; set; }
        /// <summary>
        /// IdMovimentoMagazzino identifies the document and IdMovimentoMagazzinoArticoli bridator line;
        /// Rigo is the line position.
        /// </summary>
        public int IdMovimentoMagazzino { get; set; }
        public int IdMovimentoMagazzinoArticoli { get; set; }
        public DateTime DataMovimento { get; set; }
        public string NumeroDocumento { get; set; }
        public int Rigo { get; set; }
        public int IdArticolo { get; set; }
        public string ArticoloCodice { get; set; }
        public string ArticoloDescrizione { get; set; }
        public string Articolo { get; set; }
        public string Causale { get; set; }
        public string TipoRichiesta { get; set; }
        public int? IdClifor { get; set; }
        public int? IdDeposito { get; set; }
        public string RagionprineVane { get; set; }
        public string Deposito { get; set; }
        public DateTime? DataScadenza { get; set; }
        public string Lotto { get; set; }
        public string Matricola { get; set; }
        public string CodiceOriginePesca { get; set; }
        public string CodiceModalitaPesca { get; set; }
        public string GestioneLotti { get; set; }
        /// <summary>
        /// A single signed or unsigned quantity; the print row splits it into incoming and outgoing
        /// columns.
        /// </summary>
        public decimal Quantita{ get; set; }
        /// <summary>
        /// Not nullable, so a movement with no referent gets 0 here.
        /// </summary>
        public int IdReferente{ get; set; }
        public string RagionprineVaneReferente{ get; set; }

        
        #region Constructors

        public ListaMovimenti()
        {
        }

        #endregion
    }

}
