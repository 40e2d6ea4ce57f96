/*
 * Holds one record of plain auto-implemented properties with no validation or change notification.
 * Only the constructor does work: it gives a fixed set of properties their starting values.
 * Value-type properties declared without ? always carry a value, 0 or false when not set. Nullable
 * ones and strings can be null to mean no value. The prefixed groups (Utf, Intra, tc, htl, Fito)
 * are independent fields, and nothing in the class checks them against one another.
 */
using System;

namespace MenuHotel.Model
{
    public class Articoli
    {
        public int Id { get; set; }
        /// <summary>
        /// IdAziende is a short while most other ids are int, so values outside the short range
        /// cannot be stored.
        /// </summary>
        public short IdAziende { get; set; }
        public string Codice { get; set; }
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public int? IdGruppoMerce { get; set; }
        public int? IdArticoloLicenza { get; set; }
        public int? IdArticoloCanone { get; set; }
        public int IdUnitaMisura { get; set; }
        public string CodiceIva { get; set; }
        public int? IdCodiceArticoloVuoto { get; set; }
        public string DescrizioneRegistratoreCassa { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public string Immagine { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public decimal? PesoLordo { get; set; }
        public decimal? PesoNetto { get; set; }
        public decimal? Volume { get; set; }
        /// <summary>
        /// ComposizioneColli and CoefficienteColli are bytes, limited to 0–255, and the constructor
        /// sets both to 1.
        /// </summary>
        public byte ComposizioneColli { get; set; }
        public byte CoefficienteColli { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        public decimal? RicaricaMinima { get; set; }
        public int? IdFornitoreArt74 { get; set; }
        public string TipoCarico { get; set; }
        public decimal? CoefficienteCarico { get; set; }
        public string TipoScarico { get; set; }
        public decimal? CoefficienteScarico { get; set; }
        public bool swPrezziIvati { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public decimal? PrezzoAcquisto { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdCategoriaProvvigionale { get; set; }
        public bool swScadenze { get; set; }
        public bool swMatricole { get; set; }
        public string GestioneMatricole { get; set; }
        public bool swLotti { get; set; }
        public string TipoArticolo { get; set; }
        public int? IdSottocontoVendita { get; set; }
        public int? IdSottocontoAcquisti { get; set; }
        public int? IdArticoloFatturaDifferita { get; set; }
        public int? IdDepositoPreferenziale { get; set; }
        public int? FitoNumeroRegistrazione { get; set; }
        public string FitoClasseTossicologica { get; set; }
        public decimal? UtfCapacita { get; set; }
        public decimal? UtfGrado01 { get; set; }
        public decimal? UtfGrado02 { get; set; }
        public string UtfArticolo { get; set; }
        public string UtfFamiglia { get; set; }
        public string UtfTipoContrassegno { get; set; }
        public string UtfTaglioContrassegno { get; set; }
        public bool? UtfswIGP { get; set; }
        public string IntraNomenclatura { get; set; }
        public int? IntraCPA2008 { get; set; }
        public string IntraProvinciaOrigine { get; set; }
        public int? tcIdColore { get; set; }
        public int? tcIdTessuto { get; set; }
        public int? tcIdSettore { get; set; }
        public int? tcIdMotivo { get; set; }
        public int? tcIdCollezione { get; set; }
        public int? tcIdStagione { get; set; }
        public decimal? PezziPerConfezione { get; set; }
        public decimal? CoefficienteVendita { get; set; }
        public string htlTipoServizio { get; set; }
        public bool? htlswAddebitoPersona { get; set; }
        public byte? htlPeriodicita { get; set; }
        public bool? htlseIncidenzaSalaBreakfast { get; set; }
        public bool? htlseIncidenzaSalaLunch { get; set; }
        public bool? htlseIncidenzaSalaDinner { get; set; }
        public bool? htlswVenditaPeso { get; set; }
        public int? htlIdAddebito { get; set; }
        public string AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }
        public decimal? Capacita { get; set; }
        public int? htlIdArticoloScarico { get; set; }
        public int? htlIdUnitaMisura { get; set; }
        public bool? htlswGestionePuntiAddebito { get; set; }
        public bool? htlswGPAMenuPrezzoFisso { get; set; }
        public string htlGPAMenuSuffisso { get; set; }
        public string TipoMenu { get; set; }
        public string MenuPranzoCena { get; set; }
        public int? IdRisorsa { get; set; }
        public string DescrizioneSala { get; set; }

        /// <summary>
        /// Properties not named here keep the language defaults, so for example PrezzoVendita
        /// starts null and IdUnitaMisura starts 0.
        /// </summary>
        public Articoli()
        {
            // The int 1 is converted implicitly to decimal? when assigned below, so
            // PezziPerConfezione and CoefficienteVendita both start as 1m.
            int valoreIniziale = 1;
            // String codes are stored exactly as written, and the class never checks them against
            // any list of allowed values.
            this.htlTipoServizio = "M";
            this.CodiceIva = "10";
            // default(DateTime?) is null, so DataFineUtilizzo starts with no value, the same as if
            // it were left unassigned.
            this.DataFineUtilizzo = default(DateTime?);
            this.ComposizioneColli = 1;
            this.CoefficienteColli = 1;
            this.TipoCarico = "P";
            this.TipoScarico = "P";
            // Assigning false to the plain bool switches matches the language default and only
            // states the starting value.
            this.swPrezziIvati = false;
            this.swScadenze = false;
            // GestioneMatricole starts as an empty string rather than null, so its length can be
            // read without a null check.
            this.GestioneMatricole = string.Empty;
            this.swMatricole = false;
            this.swLotti = false;
            this.TipoArticolo = "M";
            this.PezziPerConfezione = valoreIniziale;
            this.CoefficienteVendita = valoreIniziale;
            // These three are bool?, so false here replaces the null they would otherwise start
            // with. Other bool? properties, such as htlswAddebitoPersona, still start null.
            this.UtfswIGP = false;
            this.htlswGestionePuntiAddebito = false;
            this.htlswGPAMenuPrezzoFisso = false;
        }
    }
}
