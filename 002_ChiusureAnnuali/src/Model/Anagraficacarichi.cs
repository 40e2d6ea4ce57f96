/*
 * Plain data record with nullable fields that points to a family member and to an annual data row
 * by integer ids, and is collected in Anagraficadatiannuali.ListaCarichi.
 */
using System;

namespace ChiusureAnnuali.Model
{
    public class Anagraficacarichi
    {
        public int Id { get; set; }
        public int IdFamiliare { get; set; }
        public int IdDatAnnuali { get; set; }
        public decimal? CaricoFiscale { get; set; }
        public bool? swEsclusioneAnf { get; set; }
        public DateTime? DataInizioCaricoFiscale { get; set; }
        public DateTime? DataFineCaricoFiscale { get; set; }
        public bool? swStudenteApprendista { get; set; }
    }
}
