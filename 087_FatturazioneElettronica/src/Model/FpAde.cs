/*
 * Flat types for passive-invoice listings, attachment rows and undelivered documents. FpSoloFe and
 * FpEvbetec add no members to Tabellafe and only give it distinct type names.
 */
using System;

namespace FatturazioneElettronica.Model
{
    /// <summary>
    /// Passive invoice entry as listed by the tax agency; bridator dates are not nullable, unlike
    /// ElencoDocumenti.
    /// </summary>
    public class FpAde
    {
        public string TipoDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public DateTime DataDocumento { get; set; }
        public string IdFiscale { get; set; }
        public string RagionprineVane { get; set; }
        public string CodiceSdi { get; set; }
        public DateTime DataOraRicezione { get; set; }
    }

    /// <summary>
    /// No members of its own. It has exactly the shape of Tabellafe, and FpEvbetec below is
    /// identical, so only the type name distinguishes them.
    /// </summary>
    public class FpSoloFe : Tabellafe
    {
    }

    public class FpEvbetec : Tabellafe
    {
    }

    public class Documentiallegati
    {
        public int Id { get; set; }
        public string Provenienza { get; set; }
        public int IdProvenienza { get; set; }
        public string FileAllegato { get; set; }
        public string NomeFile { get; set; }
    }

    public class MancataConsegna
    {
        public string RagionprineVane { get; set; }
        public string Indirizzo { get; set; }
        public string Localita { get; set; }
        public DateTime DataDocumento { get; set; }
        public string NumeroDocumento { get; set; }
        public decimal? Importo { get; set; }
    }
}
