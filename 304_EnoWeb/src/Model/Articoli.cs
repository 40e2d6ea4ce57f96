/*
 * An article held as a flat data class with auto-properties only, no change notification and no
 * validation. Every field takes any value its type allows, and several fields start from
 * initializers when the object is created with new.
 */
using System;

namespace EnoWeb.Model
{
    public class Articoli
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAziende is a short, so it holds -32768 to 32767, while most other ids are int;
        /// IdProduttore is a nullable short as well.
        /// </summary>
        public short IdAziende { get; set; }
        public string Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public int? IdGruppoMerce { get; set; }
        public int IdUnitaMisura { get; set; }
        public string CodiceIva { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public DateTime? DataFineUtilizzo { get; set; } 
        public decimal? PesoLordo { get; set; }
        public decimal? PesoNetto { get; set; }
        public decimal? Volume { get; set; }
        /// <summary>
        /// ComposizioneColli and CoefficienteColli are bytes that start at 1. They range from 0 to
        /// 255, and a new article holds 0 only if 0 is set explicitly.
        /// </summary>
        public byte ComposizioneColli { get; set; } = 1;
        public byte CoefficienteColli { get; set; } = 1;
        public int? IdFornitoreAbituale { get; set; }
        /// <summary>
        /// The explicit null initializers here and below change nothing at run time, because a
        /// nullable property already starts as null; they only mark fields left unset by default.
        /// </summary>
        public decimal? RicaricaMinima { get; set; } = null;
        public int? IdFornitoreArt74 { get; set; }
        /// <summary>
        /// TipoCarico and TipoScarico both start as "P" and their coefficients as null. A new
        /// article therefore has a type set but no coefficient until one is assigned.
        /// </summary>
        public string TipoCarico { get; set; } = "P";
        public decimal? CoefficienteCarico { get; set; } = null;
        public string TipoScarico { get; set; } = "P";
        public decimal? CoefficienteScarico { get; set; } = null;
        public bool swPrezziIvati { get; set; } = false;
        public decimal? PrezzoVendita { get; set; } = null;
        public int? IdCategoriaScontoVendita { get; set; } = null;
        public decimal? PrezzoAcquisto { get; set; } = null;
        public int? IdCategoriaScontoAcquisti { get; set; } = null;
        public int? IdCategoriaProvvigionale { get; set; } = null;
        public bool swScadenze { get; set; } = false;
        public bool swMatricole { get; set; } = false;
        public bool swLotti { get; set; } = false;
        /// <summary>
        /// TipoArticolo starts as "M", but it is a free string, so nothing here limits it to one
        /// character or to a fixed set of values.
        /// </summary>
        public string TipoArticolo { get; set; } = "M";
        public int? IdSottocontoVendita { get; set; } = null;
        public int? IdSottocontoAcquisti { get; set; } = null;
        public int? IdArticoloFatturaDifferita { get; set; } = null;
        public int? IdDepositoPreferenziale { get; set; } = null;
        public string IntraNomenclatura { get; set; } = null;
        public int? IntraCPA2008 { get; set; } = null;
        public string IntraProvinciaOrigine { get; set; } = null;
        public int? tcIdColore { get; set; } = null;
        public int? tcIdTessuto { get; set; } = null;
        public int? tcIdSettore { get; set; } = null;
        public int? tcIdMotivo { get; set; } = null;
        public int? tcIdCollezione { get; set; } = null;
        public int? tcIdStagione { get; set; } = null;
        public string htlTipoServizio { get; set; } = null;
        public bool? htlswAddebitoPersona { get; set; } = null;
        public byte? htlPeriodicita { get; set; } = null;
        public bool? htlswIncidenzaSalaBreakfast { get; set; } = null;
        public bool? htlswIncidenzaSalaLunch { get; set; } = null;
        public bool? htlswIncidenzaSalaDinner { get; set; } = null;
        public bool? htlswVenditaPeso { get; set; } = null;
        public int? htlIdAddebito { get; set; } = null;
        public string AreaGeografica { get; set; } = null;
        public int? AnnoProduzione { get; set; } = null;
        public decimal? Capacita { get; set; } = null;
        public int? htlIdArticoloScarico { get; set; } = null;
        public int? htlIdUnitaMisura { get; set; } = null;
        public bool? htlswGestionePuntiAddebito { get; set; } = null;
        public bool? swCodiceIvaServiziAlberghieri { get; set; } = null;
        public string GestioneMatricole { get; set; } 
        public bool? htlswPiattoLibero { get; set; } = null;
        /// <summary>
        /// PezziPerConfezione and CoefficienteVendita are nullable decimals that start at 1, so a
        /// new article reports 1 rather than null. A caller can still store null in either of them.
        /// </summary>
        public decimal? PezziPerConfezione { get; set; } = 1;
        public string CodiceCatalogo { get; set; } = null;
        public int? IdChannelManager { get; set; } = null;
        public string CodiceFrigobar { get; set; } = null;
        public string DescrizioneAnalitica { get; set; } = null;
        public bool? htlswGPAMenuPrezzoFisso { get; set; } = null;
        public string htlGPAMenuSuffisso { get; set; } = null;
        public bool? htlswGPARestituzioneServizio { get; set; } = null;
        public bool? swRichiestaDescrizioneAggiuntiva { get; set; } = null;
        public decimal? CoefficienteVendita { get; set; } = 1;
        public bool? swPiattoFreddo { get; set; } = null;
        public bool? swPrezzoPezzi { get; set; } = null;
        public string Colore { get; set; } = null;
        public string htlTipoPrezzo { get; set; } = null;
        public bool? swLottoAutomatico { get; set; } = null;
        public bool? htlswIncidenzaSalaCestino { get; set; } = null;
        public string TipoMenu { get; set; } = null;
        public string MenuPranzoCena { get; set; } = null;
        public int? IdRisorsa { get; set; } = null;
        public bool? htlswScontoAI { get; set; } = null;
        public bool? swLottoDataCarico { get; set; } = null;
        public string CodiceChannelManager { get; set; } = null;
        public string GestioneScadenze { get; set; } = null;
        public bool? swLottiSoloDataCarico { get; set; } = null;
        /// <summary>
        /// Quantita and Rettifica are nullable and have no non-null default, so code that sums or
        /// multiplies them must handle null. For example, a decimal? sum of 5 and null gives null.
        /// </summary>
        public decimal? Quantita { get; set; }
        public decimal? Rettifica { get; set; } = null;
    }
}
