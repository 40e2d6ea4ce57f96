/*
 * Plain data types with public get/set properties and empty parameterless constructors, carrying
 * no logic of their own; each holds one record's values as an Id plus codes, descriptions, amounts
 * and flags. Types link only through id values and one collection: Aziende.Id is Int16, matching
 * IdAziende in Aziendeattivita and IdAzienda in Strutturericettive and Aziendecantieri, while
 * Aziende.ListaAttivita can hold Aziendeattivita items. Nullable properties may stay unset;
 * non-nullable ones start at zero or DateTime.MinValue in a new instance.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Concurrent;
using System.Collections.ObjectModel;
using System.ComponentModel.DataAnnotations;
using System.Diagnostics.Metrics;
using System.Runtime.CompilerServices;

namespace AcquisizioneFrontOffice.Model
{
    /// <summary>
    /// Id is Int16, so values above 32767 cannot be held; swPredefinito is nullable, so unset is
    /// distinct from false.
    /// </summary>
    public class SettoriAttivita
    {
        public Int16 Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public bool? swPredefinito { get; set; }
        public SettoriAttivita() { }
    }

    public class Aziende
    {
        public Int16 Id { get; set; }
        public int IdAnagrafica { get; set; }
        public Int16 Codice { get; set; }
        public string? RagionprineVane { get; set; }
        public string? CodiceFiscale { get; set; }
        public string? PartitaIva { get; set; }
        public int? StrutturaBilancio { get; set; }
        /// <summary>
        /// Nullable and not created by the constructor, so it stays null until assigned and code
        /// must handle null before adding items; ObservableCollection raises a notification
        /// whenever items are added or removed.
        /// </summary>
        public ObservableCollection<Aziendeattivita>? ListaAttivita { get; set; }
        public Aziende() { }
    }

    public class Aziendeattivita
    {
        public int Id { get; set; }
        public Int16 IdAziende { get; set; }
        /// <summary>
        /// Codice is a Byte, which limits codes to 0–255.
        /// </summary>
        public Byte Codice { get; set; }
        public string? Descrizione { get; set; }
        public Aziendeattivita() { }
    }

    public class Strutturericettive
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        public string? TipoEsercizio { get; set; }
        public string? Categoria { get; set; }
        public Int16? IdAzienda { get; set; }
        public int? IdAttivita { get; set; }
        public string? CodiceIvaTassaSoggiorno { get; set; }
        public Strutturericettive() { }
        public string? CodiceInvioIstat { get; set; }
        /// <summary>
        /// ImportoTassaSoggiorno, MaxPernottiTassaSoggiorno and PercentualeTassaSoggiornoDopoMax
        /// are independent nullable values; nothing in this type checks their ranges or how they
        /// relate.
        /// </summary>
        public decimal? ImportoTassaSoggiorno { get; set; }
        public int? MaxPernottiTassaSoggiorno { get; set; }
        public decimal? PercentualeTassaSoggiornoDopoMax { get; set; }
        public bool? swTassaSoggiornoOmaggio { get; set; }
    }

    public class Aziendeappaltocommessa
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        /// <summary>
        /// IdAziendaAppalto is a required int, not Int16 like Aziende.Id, and Cantiere is a
        /// nullable int; neither is checked here.
        /// </summary>
        public int IdAziendaAppalto { get; set; }
        public string? Descrizione { get; set; }
        public int? Cantiere { get; set; }
        public Aziendeappaltocommessa() { }
    }

    public class Aziendecantieri
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        /// <summary>
        /// IdAzienda is Int16 here, the same type as Aziende.Id.
        /// </summary>
        public Int16 IdAzienda { get; set; }
        public string? Descrizione { get; set; }
        public Aziendecantieri() { }
    }

    public class Centricosto
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public Centricosto() { }
    }

    public class Causalicontabili
    {
        public int Id { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public Causalicontabili() { }
    }

    /// <summary>
    /// There are four quota descriptions, numbered 1–4, each paired with a department id of the
    /// same number. Serviziquote numbers bridator quota columns 01–04 the same way.
    /// </summary>
    public class Obvitix
    {
        public int Id { get; set; }
        /// <summary>
        /// Non-nullable, so a new instance holds DateTime.MinValue until it is set.
        /// </summary>
        public DateTime DataLavoro { get; set; }
        public string? CodiceIvaServiziAlberghieri { get; set; }
        public string? DescrizioneQuota1 { get; set; }
        public string? DescrizioneQuota2 { get; set; }
        public string? DescrizioneQuota3 { get; set; }
        public string? DescrizioneQuota4 { get; set; }
        public int? IdRepartoQuota1 { get; set; }
        public int? IdRepartoQuota2 { get; set; }
        public int? IdRepartoQuota3 { get; set; }
        public int? IdRepartoQuota4 { get; set; }
        /// <summary>
        /// SezionaleSplitPayment is a nullable byte, the same type as Reparti.Sezionale, while
        /// Risorse.Sezionale is an int.
        /// </summary>
        public byte? SezionaleSplitPayment { get; set; }
        public string? CodiceIvaBollo { get; set; }
        public Obvitix() { }
    }

    public class Reparti
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        /// <summary>
        /// TipoProduzione is a plain byte, so it reads 0 when never set, unlike the nullable fields
        /// around it.
        /// </summary>
        public byte TipoProduzione { get; set; }
        public int? Deposito { get; set; }
        public int? Sottoconto { get; set; }
        public byte? ColonnaPayTV { get; set; }
        public byte? Sezionale { get; set; }
        public int? IdParent { get; set; }
        public Reparti() { }
    }

    /// <summary>
    /// No explicit constructor, so the compiler's parameterless one is used; the plain and Beverage
    /// groups each hold four nullable decimals.
    /// </summary>
    public class
        Serviziquote
    {
        public int Id { get; set; }
        public int IdServizio { get; set; }
        /// <summary>
        /// IdServizio and DataDecorrenza are required values, unlike every quota value below.
        /// </summary>
        public DateTime DataDecorrenza { get; set; }
        public decimal? QuotaReparto01 { get; set; }
        public decimal? QuotaReparto02 { get; set; }
        public decimal? QuotaReparto03 { get; set; }
        public decimal? QuotaReparto04 { get; set; }
        public decimal? QuotaBeverageReparto01 { get; set; }
        public decimal? QuotaBeverageReparto02 { get; set; }
        public decimal? QuotaBeverageReparto03 { get; set; }
        public decimal? QuotaBeverageReparto04 { get; set; }
    }

    public class Risorse
    {
        public int Id { get; set; }
        public int IdStrutturaRicettiva { get; set; }
        public int IdTipologieRisorse { get; set; }
        public string? Codice { get; set; }
        public string? Descrizione { get; set; }
        public byte? Raggruppamento { get; set; }
        public Int16? Ordine { get; set; }
        public Int16? QuantitaMassima { get; set; }
        public bool? swEsterna { get; set; }
        public byte? GiorniFornitura { get; set; }
        public bool? swObsoleto { get; set; }
        public decimal? ImportoCoperto { get; set; }
        public decimal? PercentualeServizio { get; set; }
        public int? IdReparto { get; set; }
        public bool? swDaRifare { get; set; }
        public int? Sezionale { get; set; }
        public int? Cassa { get; set; }
        /// <summary>
        /// DataInizio and DataFine are both nullable, and nothing here checks that one comes before
        /// the other.
        /// </summary>
        public DateTime? DataInizio { get; set; }
        public DateTime? DataFine { get; set; }
        public int? Piano { get; set; }
    }

    public class Tipiincassi
    {
        public int Id { get; set; }
        public string? Descrizione { get; set; }
        /// <summary>
        /// The sw flags are nullable bools, so null, true and false are three separate states.
        /// </summary>
        public byte? TipoCBI { get; set; }
        public bool? swCoordinteCedolino { get; set; }
        public int? SottocontoContabile { get; set; }
        public bool? swContanti { get; set; }
    }

}
