/*
 * Record of a booking's header state, stamped with DataModifica and tied to the live booking by
 * IdPrentotazione and the prenotazioni navigation. Below it sit storicoprenotazionidettaglio rows,
 * and each of those owns component and account rows. Several of the other storicoprenotazioni
 * classes point back to these rows through plain integer id fields, not navigations. Apart from
 * Id, IdPrentotazione and DataModifica, almost every field is nullable, so a sparsely filled row
 * can be represented.
 */
using System;

namespace Libreria.Model;

public class storicoprenotazioni
{
    public int Id { get; set; }
    /// <summary>
    /// Key of the booking this history row belongs to. Use the spelling exactly as it stands,
    /// because mappings and queries must name it that way.
    /// </summary>
    public int IdPrentotazione { get; set; }
    public int? Progressivo { get; set; }
    /// <summary>
    /// This is the only required date on the row. If it is never assigned, it stays at
    /// DateTime.MinValue rather than null.
    /// </summary>
    public DateTime DataModifica { get; set; }
    public DateTime? DataPrenotazione { get; set; }
    public string? Utente { get; set; }
    public string Descrizione { get; set; } = null;
    public string Annotazioni { get; set; } = null;
    /// <summary>
    /// Every sw-prefixed property in this class is a bool?, so each one has three states: true,
    /// false, or null for not recorded.
    /// </summary>
    public bool? swChannel { get; set; }
    public DateTime? DataInizio { get; set; }
    public int? IdClifor { get; set; }
    public DateTime? Datafine { get; set; }

    public decimal? Commissione { get; set; }
    public string? FileJson { get; set; }
    public int? IdCtrHotel { get; set; }
    public string? Colore { get; set; }
    public bool? swContiSeparati { get; set; }
    public string? Voucher { get; set; }
    public bool? swGruppoEffettivo { get; set; }
    public int? IdAnagrafica { get; set; }
    public int? IdIntermediario { get; set; }
    public int? IdCanale { get; set; }
    public int? IdMercato { get; set; }
    public DateTime? DataScadenza { get; set; }
    public int? IdTipoIncasso { get; set; }
    public decimal? ScontoForfetario { get; set; }
    public bool? swBloccoCamere { get; set; }
    public int? TipoCancellazione { get; set; }
    public string? NotePrenotazione { get; set; }
    public string? NoteConto { get; set; }
    public string? NoteRistorante { get; set; }

    public DateTime? DataNoteRistorante { get; set; }
    public string NoteGovernante { get; set; } = null;
    public string? Stato { get; set; }
    public int? IdPreparazioneCamera { get; set; }
    public int? IdStrutturaRicettiva { get; set; }
    public bool? swTassaSoggiornoPerConto { get; set; }
    public string? PackageNumber { get; set; }
    public bool? swEscludiProduzione { get; set; }
    public bool? swNR { get; set; }
    public string? Avviso { get; set; }


    public int? PercentualeAcconto { get; set; }
    public bool? swAccontoAgenzia { get; set; }
    public bool? swEvidenziaPlanning { get; set; }
    public string? TestoEvidenzaPlanning { get; set; }
    public bool? swTassaSoggiornoCapogruppo { get; set; }

    public decimal? AccontoTrattenutoAgenzia { get; set; }
    public string? TipoMotivoCancellazione { get; set; }
    public string? MotivoCancellazione { get; set; }
    public bool? swLocationEsclusiva { get; set; }
    public bool? swAllestimentoFloreale { get; set; }
    public bool? swIntrattenimentoMusicale { get; set; }
    public string? NoteGenerali { get; set; }


    /// <summary>
    /// Held as a byte, so values run from 0 to 255, and nothing here checks the range.
    /// </summary>
    public byte? GiorniPreAutorizzazione { get; set; }
    public string? IdChannelManager { get; set; }

    public DateTime? DataNoteGovernante { get; set; }
    public string? NoteGovernanteCapo { get; set; }
    public int? IdTipoCambio { get; set; }
    public int? IdComponentePagante { get; set; }
    public int? IdCancellationPolicy { get; set; }
    public string? CCIntestatario { get; set; }
    public string? CCNumero { get; set; }
    public string? CCCvv { get; set; }

    /// <summary>
    /// Card expiry month and year are separate small integers, a byte here and a short below. The
    /// class enforces no range, so a month outside 1 to 12 is not rejected here.
    /// </summary>
    public byte? CCScadenzaMese { get; set; }

    public short? CCScadenzaAnno { get; set; }
    public bool? swTassaSoggiornoManuale { get; set; }
    public string? VoucherCancellazione { get; set; }
    public int? UtilizzoVoucherCancellazione { get; set; }
    public string? CodiceBonusVacanza { get; set; }
    public decimal? ImportoBonusVacanza { get; set; }
    public bool? swScontoAI { get; set; }

    public DateTime? DataOraInvioConferma { get; set; }
    public int? IdRisorsaChiusuraRiapertura { get; set; }

    /// <summary>
    /// Navigation to the live booking; bridator key is configured in the model setup rather than by
    /// naming convention.
    /// </summary>
    public virtual prenotazioni prenotazioni { get; set; }
    /// <summary>
    /// Starts as an empty list, so code building a new history row can add detail rows without a
    /// null check.
    /// </summary>
    public virtual List<storicoprenotazionidettaglio> storicoprenotazionidettaglio { get; set; } = new List<storicoprenotazionidettaglio>();
}
