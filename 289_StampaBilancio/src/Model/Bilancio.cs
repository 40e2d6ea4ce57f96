namespace StampaBilancio.Model
{
    /// <summary>
    /// The balance of one print code (mastro, conto or sottoconto, or a client, supplier or
    /// partner) in one section (TipoBilancio P, E, O) and kind of entry (Rilevazione).
    /// </summary>
    public class SaldiConti
    {
        public string TipoBilancio { get; set; }
        public string TipoConto { get; set; }
        public int Mastro { get; set; }
        public int Conto { get; set; }
        public int SottoConto { get; set; }
        public int IdParent { get; set; }
        public string Descrizione { get; set; }
        public string Rilevazione { get; set; }
        public decimal? SaldoIniziale { get; set; }
        public decimal? ImportoDare { get; set; }
        public decimal? ImportoAvere { get; set; }
        public decimal? Saldo { get; set; }
        public decimal? VariazioneAnnoPrecedente { get; set; }
    }

    /// <summary>
    /// A row of the trial balance and of the comparison with the year before: a mastro, a conto
    /// (MastroOri and ContoOri group them) or a sottoconto.
    /// </summary>
    public class Bilancio
    {
        public int Mastro { get; set; }
        public int MastroOri { get; set; }
        public int Conto { get; set; }
        public int ContoOri { get; set; }
        public int SottoConto { get; set; }
        public string TipoConto { get; set; }
        public string DescrizioneConto { get; set; }
        public decimal? SaldoIniziale { get; set; }
        public decimal? ImportoDare { get; set; }
        public decimal? ImportoAvere { get; set; }
        public decimal? Saldo { get; set; }
        public decimal? VariazioneAnnoPrecedente { get; set; }
        public decimal? Percentuale { get; set; }
    }

    /// <summary>
    /// A row of the two-column statement: the left side (Sx) and the right side (Dx) of one
    /// section (1 patrimonial, 2 profit and loss, 3 memorandum accounts).
    /// </summary>
    public class SezioneContrapposte
    {
        public int Sezione { get; set; }
        public string DescrizioneSezione { get; set; }
        public string DescrizioneSezioneSx { get; set; }
        public string DescrizioneSezioneDx { get; set; }
        public bool swRigoVuoto { get; set; }
        public int MastroSx { get; set; }
        public int ContoSx { get; set; }
        public int SottoContoSx { get; set; }
        public string TipoContoSx { get; set; }
        public string DescrizioneContoSx { get; set; }
        public decimal? ImportoSx { get; set; }
        public string ImportoVisSx { get; set; }
        public decimal? PercentualeSx { get; set; }
        public int MastroDx { get; set; }
        public int ContoDx { get; set; }
        public int SottoContoDx { get; set; }
        public string TipoContoDx { get; set; }
        public string DescrizioneContoDx { get; set; }
        public decimal? ImportoDx { get; set; }
        public string ImportoVisDx { get; set; }
        public decimal? PercentualeDx { get; set; }
    }
}
