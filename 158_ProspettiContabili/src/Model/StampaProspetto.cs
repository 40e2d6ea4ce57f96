namespace ProspettiContabili.Model
{
    /// <summary>
    /// The print classes are plain DTOs and raise no change notifications.
    /// </summary>
    public class StampaProspetto
    {
        public string NomeAzienda { get; set; }

        public int IdProspetto { get; set; }

        public string IntestazioneProspetto { get; set; }
    }

    /// <summary>
    /// classe per la stampa del prospetto di stato di avanzamento pagato
    /// </summary>
    public class StampaProspettoSA
    {
        public int IdProspetto { get; set; }

        public int Rigo { get; set; }

        public string Descrizione { get; set; }

        /// <summary>
        /// Dare and Avere are separate nullable columns, so a row may fill only one side.
        /// </summary>
        public decimal? Dare { get; set; }

        public decimal? Avere { get; set; }

        /// <summary>
        /// An int here, while the stored row uses a byte.
        /// </summary>
        public int? SottoSezione { get; set; }

        public string DescrizioneSottoSezione { get; set; }
    }

    /// <summary>
    /// classe per la stampa del contributi dovuti
    /// </summary>
    public class StampaProspettoCI
    {
        public int IdProspetto { get; set; }

        public int Rigo { get; set; }

        public string Descrizione { get; set; }

        /// <summary>
        /// The empty subclasses below inherit exactly these four columns and differ only by type.
        /// </summary>
        public decimal? Importo { get; set; }
    }

    /// <summary>
    /// classe per la stampa dei versamenti
    /// </summary>
    public class StampaProspettoVA : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa dei conguagli
    /// </summary>
    public class StampaProspettoCE : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa dei contributi fondo di previdenza
    /// </summary>
    public class StampaProspettoFP : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa dei CIG
    /// </summary>
    public class StampaProspettoEB : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa del paragrafo 1 del prospetto INPGI
    /// </summary>
    public class StampaProspettoE1 : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa del paragrafo 2 del prospetto INPGI
    /// </summary>
    public class StampaProspettoE2 : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa del paragrafo 3 del prospetto INPGI
    /// </summary>
    public class StampaProspettoE3 : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa della sezione INPGI-INPDAP CIG dipendenti
    /// </summary>
    public class StampaProspettoE4 : StampaProspettoCI
    {
    }

    /// <summary>
    /// classe per la stampa dei versamenti F24
    /// </summary>
    public class StampaProspettoF24
    {
        public int IdProspetto { get; set; }

        public string Tipo { get; set; }

        public string Codice { get; set; }

        public string SedeRegione { get; set; }

        public string Matricola { get; set; }

        public string TipoImporto { get; set; }

        public decimal Importo { get; set; }

        public decimal UtilizzatoF24 { get; set; }

        public decimal Residuo { get; set; }

        public string MeseTributo { get; set; }
    }
}
