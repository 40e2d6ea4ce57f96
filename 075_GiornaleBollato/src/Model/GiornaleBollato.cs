using System;

namespace GiornaleBollato.Model
{
    /// <summary>
    /// One entry line of the journal printout, keyed by the entry and bridator account line.
    /// </summary>
    public class GiornaleBollato
    {
        public int IdPrimaNota { get; set; }
        /// <summary>
        /// Used to find the primanotaconti row to mark or clear.
        /// </summary>
        public int IdPrimaNotaConto { get; set; }
        public int Esercizio { get; set; }
        public string Attivita { get; set; }

        /// <summary>
        /// Data registrazione
        /// </summary>
        public DateTime? DataRegistrazione { get; set; }


        /// <summary>
        /// ---> Numero registrazione
        /// </summary>
        public int NumeroRegistrazione { get; set; }

        /// <summary>
        /// ---> Numero progressivo riga nella registrazione
        /// </summary>
        public int NumeroRigo { get; set; }

        /// <summary>
        /// ---> Descrizione della Causale
        /// </summary>
        public string DescrizioneCausale { get; set; }

        /// <summary>
        /// ---> Descrizione della Registrazione
        /// </summary>
        public string DescrizioneRegistrazione { get; set; }

        /// <summary>
        /// ---> Numero sulla stampa del Giornale Bollato
        /// </summary>
        public string RigoBollato { get; set; }

        /// <summary>
        /// ---> Numero Protocollo IVA
        /// </summary>
        public string Protocollo { get; set; }

        /// <summary>
        /// ---> Data  Documento
        /// </summary>
        public DateTime? DataDocumento { get; set; }

        /// <summary>
        /// ---> Tipo Conto
        /// </summary>
        public string TipoConto { get; set; }

        /// <summary>
        /// ---> Sottoconto
        /// </summary>
        public string Sottoconto { get; set; }

        /// <summary>
        /// ---> Descrizione del Sottoconto
        /// </summary>
        public string DescrizioneSottoconto { get; set; }

        /// <summary>
        /// ---> Dare
        /// </summary>
        public decimal? Dare { get; set; }

        /// <summary>
        /// ---> Avere
        /// </summary>
        public decimal? Avere { get; set; }

   
    }
}
