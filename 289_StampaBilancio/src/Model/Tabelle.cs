using System;
using System.Collections.ObjectModel;

namespace StampaBilancio.Model
{
    /// <summary>
    /// An accounting activity of the company, with its yearly data in ListaEsercizi.
    /// </summary>
    public class Aziendeattivita
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public ObservableCollection<Aziendeattivitadatiannuali> ListaEsercizi { get; set; } = new ObservableCollection<Aziendeattivitadatiannuali>();
    }

    /// <summary>
    /// The data of one fiscal year (Anno) of an activity.
    /// </summary>
    public class Aziendeattivitadatiannuali
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public int Anno { get; set; }
        public bool? AperturaEffettuata { get; set; }
        public string RegimeIVA { get; set; }
    }

    /// <summary>
    /// The data of one year of the company: the last row of the stamped journal.
    /// </summary>
    public class Aziendedatiannuali
    {
        public int Id { get; set; }
        public int Anno { get; set; }
        public DateTime? GiornaleBollatoDataRegistrazione { get; set; }
    }

    /// <summary>
    /// A position (Carica, table 5) held in the company by a person (IdAnagrafica).
    /// </summary>
    public class Aziendecarichprinevani
    {
        public int Id { get; set; }
        public int IdAnagrafica { get; set; }
        public byte Carica { get; set; }
    }

    /// <summary>
    /// A contract of the company; Cantiere is the one site tied to it.
    /// </summary>
    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
        public int? Cantiere { get; set; }
    }

    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    public class Centricosto
    {
        public int Id { get; set; }
        public string Descrizione { get; set; }
    }

    /// <summary>
    /// A fixed asset: its depreciation item (IdVoce), type and movements.
    /// </summary>
    public class Cespitianagrafica
    {
        public int Id { get; set; }
        public int IdAttivita { get; set; }
        public string TipoCespite { get; set; }
        public int IdVoce { get; set; }
        public ObservableCollection<Cespitimovimenti> ListaMovimenti { get; set; } = new ObservableCollection<Cespitimovimenti>();
    }

    /// <summary>
    /// A movement of an asset (AC purchase, FO/FA/ND depreciation quotas, VE/PE sale or loss...);
    /// IdPrimaNota is set once it is posted.
    /// </summary>
    public class Cespitimovimenti
    {
        public int Id { get; set; }
        public int IdCespite { get; set; }
        public string TipoMovimento { get; set; }
        public DateTime DataMovimento { get; set; }
        public decimal ValoreMovimento { get; set; }
        public decimal? ValoreTerreno { get; set; }
        public bool? swValoreTerrenoIncluso { get; set; }
        public bool? swVenditaParziale { get; set; }
        public bool? swRegistro { get; set; }
        public int? IdPrimaNota { get; set; }
        public DateTime? DataInizioUtilizzo { get; set; }
    }

    /// <summary>
    /// A depreciation item, joined to its accounts (IdCespitiRaccordi).
    /// </summary>
    public class Cespitivoci
    {
        public int Id { get; set; }
        public int? IdCespitiRaccordi { get; set; }
    }

    /// <summary>
    /// The accounts of a depreciation item: cost and fund of each kind of quota.
    /// </summary>
    public class Cespitiraccordi
    {
        public int Id { get; set; }
        public int? ContoCostoAmmortamentoOrdinario { get; set; }
        public int? ContoCostoAmmortamentoAnticipato { get; set; }
        public int? ContoFondoAmmortamentoOrdinario { get; set; }
        public int? ContoFondoAmmortamentoAnticipato { get; set; }
        public int? ContoFondoAmmortamentoNonDeducibile { get; set; }
    }

    /// <summary>
    /// The totals of an asset's movements up to a date (CalcoloTotali).
    /// </summary>
    public class TotaliCespite
    {
        public decimal Acquisto { get; set; }
        public DateTime DataAcquisto { get; set; }
        public DateTime DataInizioUtilizzo { get; set; }
        public DateTime DataAcquistoAlienazione { get; set; }
        public int AnnoUltimoAmmortamento { get; set; }
        public decimal Rivalutazioni { get; set; }
        public decimal Svalutazioni { get; set; }
        public decimal PlusvalenzeReinvestite { get; set; }
        public decimal SpeseIncrementative { get; set; }
        public decimal NoteCredito { get; set; }
        public decimal ValoreLordo { get; set; }
        public decimal FondoOrdinario { get; set; }
        public decimal FondoAnticipato { get; set; }
        public decimal NonDeducibile { get; set; }
        public decimal Vendite { get; set; }
        public decimal Perdite { get; set; }
        public decimal Minusvalenze { get; set; }
        public decimal Plusvalenze { get; set; }
        public decimal ValoreNetto { get; set; }
        public string TipoBene { get; set; }
        public int PercentualeAliquota { get; set; }
    }
}
