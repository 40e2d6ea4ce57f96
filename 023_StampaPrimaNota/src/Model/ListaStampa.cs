using System;

namespace StampaPrimaNota.Model
{
    /// <summary>
    /// One line of the journal print (StampaPrimaNota.rdlc): an account row of an entry, with the
    /// VAT line of the same position, or a VAT line alone.
    /// </summary>
    public class ListaStampa
    {
        public int Ordinamento { get; set; }
        public DateTime DataRegistrazione { get; set; }
        public int NumeroRegistrazione { get; set; }
        public int Rigo { get; set; }
        public string DescrizionePrimaNota { get; set; }
        public string ProtocolloIva { get; set; }
        public string CodiceCausale { get; set; }
        public string DescrizioneCausale { get; set; }
        public string TipoConto { get; set; }
        public int Sottoconto { get; set; }
        public string DescrizioneSottoconto { get; set; }
        public string DescrizioneRegistrazione { get; set; }
        public decimal? Dare { get; set; }
        public decimal? Avere { get; set; }
        public decimal? Imponibile { get; set; }
        public string CodiceIva { get; set; }
        public decimal? Imposta { get; set; }
        public decimal? PercentualeIndetraibilitaIva { get; set; }
        public decimal? IndetraibilitaCosti { get; set; }
    }

    /// <summary>
    /// One account row of the journal for the print StampaPrimaNota121.rdlc.
    /// </summary>
    public class ListaAlpha
    {
        public DateTime DataRegistrazione { get; set; }
        public int NumeroRegistrazione { get; set; }
        public int Rigo { get; set; }
        public string DescrizionePrimaNota { get; set; }
        public string DescrizioneCausale { get; set; }
        public string TipoConto { get; set; }
        public int Sottoconto { get; set; }
        public string DescrizioneSottoconto { get; set; }
        public string DescrizioneRegistrazione { get; set; }
        public decimal? Dare { get; set; }
        public decimal? Avere { get; set; }
    }
}
