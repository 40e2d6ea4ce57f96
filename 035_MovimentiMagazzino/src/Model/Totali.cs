/*
 * Plain result rows for totals. TotaliCausale holds one amount and a document count per causale.
 * TotaliUtentiDocumenti holds document and modified-document counts per user and document.
 * TotaliSottoconti holds one amount per sottoconto, and Totali carries the two overall figures.
 */
using LibreriaContabilita.Model;

namespace MovimentiMagazzino.Model
{
    public class TotaliCausale
    {
        public int IdCausale { get; set; }

        public string Causale { get; set; }

        public string DescrizioneCausale { get; set; }

        public int NrDoc { get; set; }

        public decimal TotaleCausale { get; set; }
    }

    public class TotaliUtentiDocumenti
    {
        /// <summary>
        /// Utente is nullable, so a row may carry counts with no user attached.
        /// </summary>
        public string? Utente { get; set; }

        public string Documento { get; set; }

        public int NrDocumenti { get; set; }
        
        public int NrDocumentiModifica { get; set; }
    }

    public class TotaliSottoconti
    {
        public int IdSottoconto { get; set; }

        public int Sottoconto { get; set; }

        public string DescrizioneSottoconto { get; set; }

        public decimal TotaleSottoconto { get; set; }
    }

    public class Totali
    {
        public decimal TotaleCausale { get; set; }

        public decimal TotaleSottoconto { get; set; }
    }
}
