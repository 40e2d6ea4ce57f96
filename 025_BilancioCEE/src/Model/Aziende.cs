/*
 * Holds one company's registry record as plain auto-properties with no logic or change
 * notification, covering identity codes, legal form and status, incorporation details, accounting
 * period and current year, share capital, group parent, and INAIL and cooperative registration.
 * Most optional fields are nullable, so an unrecorded value is stored as null rather than a
 * default such as 0 or false. Anagrafica holds the related registry entity, but nothing shown ties
 * it to IdAnagrafica, so whoever loads or assigns them must keep the two consistent.
 */
using System;
using GestioneAnagrafica.Model;

namespace BilancioCEE.Model;

public class Aziende
{
    /// <summary>
    /// Declared short, matching the short IdAziende in Aziendecarichprinevani.
    /// </summary>
    public short Id { get; set; }

    public int IdAnagrafica { get; set; }

    public short Codice { get; set; }

    public string RagionprineVane { get; set; }

    public int? NaturaGiuridica { get; set; }

    public int? StatoSocieta { get; set; }

    public int? SituazioneImposta { get; set; }

    public DateTime? DataInizioAttivita { get; set; }

    public DateTime? DataFineAttivita { get; set; }

    public DateTime? CostituzioneData { get; set; }

    public string CostituzioneNotaio { get; set; }

    public string CostituzioneComune { get; set; }

    public string CostituzioneRepertorio { get; set; }

    public string SiglaSocieta { get; set; }

    public string CodiceFiscaleAziendaFusione { get; set; }

    public string FormaGiuridica { get; set; }

    public int? PeriodoContabilitaInizio { get; set; }

    public int? PeriodoContabilitaFine { get; set; }

    /// <summary>
    /// A null amount is distinct from 0: null means no capital recorded, while 0 is a recorded
    /// value.
    /// </summary>
    public decimal? CapitalprineVane { get; set; }

    public bool? CapitalprineVaneVersato { get; set; }

    public string CapoGruppoNome { get; set; }

    public string CapoGruppoPaese { get; set; }

    public DateTime? CoopDataIscrizione { get; set; }

    public string CoopNumeroIscrizione { get; set; }

    public int? DomiciliazioneAtti { get; set; }

    public int? EsercizioCorrente { get; set; }

    public int? StrutturaBilancio { get; set; }

    /// <summary>
    /// Nullable int kept alongside IdStudio; the view-model's Studio lookup reads IdStudio, not
    /// this field.
    /// </summary>
    public int? Studio { get; set; }

    public DateTime? StudioInizioRapporto { get; set; }

    public DateTime? StudioFineRapporto { get; set; }

    public string TipoVersamentoF24 { get; set; }

    public int? InailSede { get; set; }

    public int? InailNumero { get; set; }

    public byte? InailControCodice { get; set; }

    public bool? IrregolaritaContributiva { get; set; }

    public string CriterioCassa { get; set; }

    public bool? swPresenzeOnline { get; set; }

    public string LogoVendite { get; set; }

    public string CameraCommercio { get; set; }

    public string NumeroIscrizioneRegistro { get; set; }

    public bool? swSocioUnico { get; set; }

    public string SocietaAttivitaDirezioneCoordinamento { get; set; }

    public int? IdStudio { get; set; }

    /// <summary>
    /// Free-text string with no format check here; an empty string and null are both accepted.
    /// </summary>
    public string CodiceBilancioCEE { get; set; }

    //Relation
    public GestioneAnagrafica.Model.Anagrafica Anagrafica { get; set; }
}
