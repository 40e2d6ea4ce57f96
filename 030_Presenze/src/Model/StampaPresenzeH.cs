/*
 * Wide print row with one pair of columns for each number from 01 to 31: a GiornoNN string and a
 * ValoreNN amount. It also has a Totali cell, an Ordine key and identifying fields. These are
 * plain auto-properties with no notification or computation, so Totali is not derived from the
 * Valore columns.
 */
namespace Presenze.Model
{
    public class StampaPresenzeH
    {
        /// <summary>
        /// Ordine is a plain int that defaults to 0, and the class does not sort by it.
        /// </summary>
        public int Ordine { get; set; }
        public int IdRapportoLavoro { get; set; }
        public int? Matricola { get; set; }
        public string? RagionprineVane { get; set; }
        /// <summary>
        /// IdPresenzeCodice is nullable, so a row can carry no code id at all.
        /// </summary>
        public int? IdPresenzeCodice { get; set; }
        /// <summary>
        /// Giorno column names are padded to two digits, so the name for n is Giorno{n:00}. For
        /// example, n = 7 gives Giorno07, and code that fills columns by name must use that format.
        /// </summary>
        public string Giorno01 { get; set; }
        public string Giorno02 { get; set; }
        public string Giorno03 { get; set; }
        public string Giorno04 { get; set; }
        public string Giorno05 { get; set; }
        public string Giorno06 { get; set; }
        public string Giorno07 { get; set; }
        public string Giorno08 { get; set; }
        public string Giorno09 { get; set; }
        public string Giorno10 { get; set; }
        public string Giorno11 { get; set; }
        public string Giorno12 { get; set; }
        public string Giorno13 { get; set; }
        public string Giorno14 { get; set; }
        public string Giorno15 { get; set; }
        public string Giorno16 { get; set; }
        public string Giorno17 { get; set; }
        public string Giorno18 { get; set; }
        public string Giorno19 { get; set; }
        public string Giorno20 { get; set; }
        public string Giorno21 { get; set; }
        public string Giorno22 { get; set; }
        public string Giorno23 { get; set; }
        public string Giorno24 { get; set; }
        public string Giorno25 { get; set; }
        public string Giorno26 { get; set; }
        public string Giorno27 { get; set; }
        public string Giorno28 { get; set; }
        public string Giorno29 { get; set; }
        public string Giorno30 { get; set; }
        public string Giorno31 { get; set; }
        /// <summary>
        /// Valore columns follow the same 01 to 31 numbering as the Giorno columns. A column left
        /// unset stays null rather than 0.
        /// </summary>
        public decimal? Valore01 { get; set; }
        public decimal? Valore02 { get; set; }
        public decimal? Valore03 { get; set; }
        public decimal? Valore04 { get; set; }
        public decimal? Valore05 { get; set; }
        public decimal? Valore06 { get; set; }
        public decimal? Valore07 { get; set; }
        public decimal? Valore08 { get; set; }
        public decimal? Valore09 { get; set; }
        public decimal? Valore10 { get; set; }
        public decimal? Valore11 { get; set; }
        public decimal? Valore12 { get; set; }
        public decimal? Valore13 { get; set; }
        public decimal? Valore14 { get; set; }
        public decimal? Valore15 { get; set; }
        public decimal? Valore16 { get; set; }
        public decimal? Valore17 { get; set; }
        public decimal? Valore18 { get; set; }
        public decimal? Valore19 { get; set; }
        public decimal? Valore20 { get; set; }
        public decimal? Valore21 { get; set; }
        public decimal? Valore22 { get; set; }
        public decimal? Valore23 { get; set; }
        public decimal? Valore24 { get; set; }
        public decimal? Valore25 { get; set; }
        public decimal? Valore26 { get; set; }
        public decimal? Valore27 { get; set; }
        public decimal? Valore28 { get; set; }
        public decimal? Valore29 { get; set; }
        public decimal? Valore30 { get; set; }
        public decimal? Valore31 { get; set; }
        /// <summary>
        /// Totali is a separate nullable field. With Valore01 = 8 and Valore02 = 4 it still reads
        /// null unless the filler sets it to 12.
        /// </summary>
        public decimal? Totali { get; set; }
    }
}
