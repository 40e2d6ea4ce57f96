namespace StatisticheNazionalita.Model
{
    // The hotel's lookup rows are LibreriaHotel's; the part names them under its own namespace.
    public class Reparti : LibreriaHotel.Model.Reparti { }
    public class Servizi : LibreriaHotel.Model.Servizi { }
    public class Clifor : LibreriaHotel.Model.Clifor { }
    public class Strutturericettive : LibreriaHotel.Model.Strutturericettive { }
    public class Tipiincassi : LibreriaHotel.Model.Tipiincassi { }
    public class Addebiti : LibreriaHotel.Model.Addebiti { }

    public class Canali
    {
        public int Id { get; set; }
        public string Codice { get; set; }
        public string Descrizione { get; set; }
        public string Tipo { get; set; }
    }

    /// <summary>
    /// One nation (or Italian province) of the presences print: guest nights per month and in the
    /// year; the comparative print reuses Percentuale and PermanenzaMedia for last year and the
    /// difference.
    /// </summary>
    public class StampaPresenze
    {
        public string CodiceNazione { get; set; }
        public string DescrizioneNazione { get; set; }
        public decimal Valore01 { get; set; }
        public decimal Valore02 { get; set; }
        public decimal Valore03 { get; set; }
        public decimal Valore04 { get; set; }
        public decimal Valore05 { get; set; }
        public decimal Valore06 { get; set; }
        public decimal Valore07 { get; set; }
        public decimal Valore08 { get; set; }
        public decimal Valore09 { get; set; }
        public decimal Valore10 { get; set; }
        public decimal Valore11 { get; set; }
        public decimal Valore12 { get; set; }
        public decimal ValoreTotale { get; set; }
        public decimal Percentuale01 { get; set; }
        public decimal Percentuale02 { get; set; }
        public decimal Percentuale03 { get; set; }
        public decimal Percentuale04 { get; set; }
        public decimal Percentuale05 { get; set; }
        public decimal Percentuale06 { get; set; }
        public decimal Percentuale07 { get; set; }
        public decimal Percentuale08 { get; set; }
        public decimal Percentuale09 { get; set; }
        public decimal Percentuale10 { get; set; }
        public decimal Percentuale11 { get; set; }
        public decimal Percentuale12 { get; set; }
        public decimal PercentualeTotale { get; set; }
        public decimal PermanenzaMedia01 { get; set; }
        public decimal PermanenzaMedia02 { get; set; }
        public decimal PermanenzaMedia03 { get; set; }
        public decimal PermanenzaMedia04 { get; set; }
        public decimal PermanenzaMedia05 { get; set; }
        public decimal PermanenzaMedia06 { get; set; }
        public decimal PermanenzaMedia07 { get; set; }
        public decimal PermanenzaMedia08 { get; set; }
        public decimal PermanenzaMedia09 { get; set; }
        public decimal PermanenzaMedia10 { get; set; }
        public decimal PermanenzaMedia11 { get; set; }
        public decimal PermanenzaMedia12 { get; set; }
        public decimal PermanenzaMediaTotale { get; set; }

        /// <summary>Adds guest nights to a month (1-12) and to the year.</summary>
        public void Aggiungi(int mese, decimal valore)
        {
            var p = GetType().GetProperty("Valore" + mese.ToString("00"));
            p.SetValue(this, (decimal)p.GetValue(this) + valore);
            ValoreTotale += valore;
        }
    }

    /// <summary>
    /// One nation and channel (or customer) of the production analysis: stay product, extras,
    /// their total, guest nights, and each one's share of the grand total and of its nation.
    /// </summary>
    public class StampaCanale
    {
        public string CodiceNazione { get; set; }
        public string DescrizioneNazione { get; set; }
        public int IdCanale { get; set; }
        public string DescrizioneCanale { get; set; }
        public decimal Prodotto { get; set; }
        public decimal ProdottoPercentuale { get; set; }
        public decimal ProdottoPercentualeRelativa { get; set; }
        public decimal ProdottoServizi { get; set; }
        public decimal ProdottoServiziPercentuale { get; set; }
        public decimal ProdottoServiziPercentualeRelativa { get; set; }
        public decimal Totale { get; set; }
        public decimal TotalePercentuale { get; set; }
        public decimal TotalePercentualeRelativa { get; set; }
        public decimal Presenze { get; set; }
        public decimal PresenzePercentuale { get; set; }
        public decimal PresenzePercentualeRelativa { get; set; }
    }
}
