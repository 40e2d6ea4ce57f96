/*
 * Full article record: codes and descriptions, units, VAT code, pricing, loading and unloading
 * coefficients, colli, lots, expiry, and the UTF, SIAN and CONAI field groups, all held as
 * auto-properties. Only ListaUnitaMisure raises a change notification, through the inherited
 * OnPropertyChanged. A bound view therefore refreshes when that collection is replaced, but not
 * when any other property is set. Nullable types mark optional values, and the few non-nullable
 * ones default to zero or false on a new instance.
 */
using System;
using System.Collections.ObjectModel;
using Libreria;

namespace LibreriaMagazzino.Model
{
    public class Articoli : ZENRELORModel
    {
        /// <summary>
        /// Backing field for ListaUnitaMisure; it starts null and nothing in the class creates the
        /// collection.
        /// </summary>
        private ObservableCollection<Articoliunitamisure> listaunitamisure;
        public int Id { get; set; }
        public string Codice { get; set; }
        /// <summary>
        /// A short here, unlike the int ids around it; code copying between this and other models
        /// must respect that width.
        /// </summary>
        public short? IdProduttore { get; set; }
        public string Descrizione { get; set; }
        public string NomeScientifico { get; set; }
        public string DescrizioneRegistratoreCassa { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public int IdUnitaMisura { get; set; }
        public string UnitaMisura { get; set; }
        public string CodiceIva { get; set; }
        public int? IdGruppoMerce { get; set; }
        public string GruppoMerceologico { get; set; }
        public DateTime? DataFineUtilizzo { get; set; }
        public int? IdFornitoreAbituale { get; set; }
        /// <summary>
        /// Non-nullable bytes, so both colli values range 0 to 255 and read 0 on a new instance
        /// instead of null.
        /// </summary>
        public byte ComposizioneColli { get; set; }
        public byte CoefficienteColli { get; set; }
        public decimal? RicaricaMinima { get; set; }
        public string TipoCarico { get; set; }
        public decimal? CoefficienteCarico { get; set; }
        public bool? swPrezzoPezzi { get; set; }
        public bool? swEscludiScontrino { get; set; }
        public decimal? PesoLordo { get; set; }
        public decimal? PesoNetto { get; set; }
        public decimal? Volume { get; set; }
        public string TipoScarico { get; set; }
        public decimal? CoefficienteScarico { get; set; }
        /// <summary>
        /// Unlike most sw flags in this class, swPrezziIvati is a plain bool, so an unset article
        /// reads as false, never as null.
        /// </summary>
        public bool swPrezziIvati { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public decimal? PrezzoAcquisto { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdCategoriaProvvigionale { get; set; }
        public string TipoArticolo { get; set; }
        public int? IdSottocontoVendita { get; set; }
        public int? IdSottocontoAcquisti { get; set; }
        public int? IdArticoloFatturaDifferita { get; set; }
        public int? IdArticoloCanone { get; set; }
        public int? IdCodiceArticoloVuoto { get; set; }
        public int? IdDepositoPreferenziale { get; set; }
        public int? FitoNumeroRegistrazione { get; set; }
        public decimal? PezziPerConfezione { get; set; }
        public decimal? CoefficienteVendita { get; set; }
        public string AreaGeografica { get; set; }
        public int? AnnoProduzione { get; set; }
        public decimal? Capacita { get; set; }
        /// <summary>
        /// swLotti is also non-nullable, while the three lot switches below it are bool? and can
        /// stay null.
        /// </summary>
        public bool swLotti { get; set; }
        public bool? swLottoAutomatico { get; set; }
        public bool? swLottoDataCarico { get; set; }
        public bool? swLottiSoloDataCarico { get; set; }
        public string GestioneMatricole { get; set; }
        public string GestioneScadenze { get; set; }
        public int? MesiScadenzaVendita { get; set; }
        public string htlTipoServizio { get; set; }
        public bool? htlswVenditaPeso { get; set; }
        public bool? swCodiceIvaServiziAlberghieri { get; set; }
        public bool? swRichiestaDescrizioneAggiuntiva { get; set; }
        public int? AnniRinnovo { get; set; }

        //UTF
        public decimal? UtfCapacita { get; set; }
        public decimal? UtfGrado01 { get; set; }
        public decimal? UtfGrado02 { get; set; }
        public string UtfArticolo { get; set; }
        public string UtfFamiglia { get; set; }
        public string UtfTipoContrassegno { get; set; }
        public string UtfTaglioContrassegno { get; set; }
        public bool? UtfswIGP { get; set; }
        public bool? swUtfAlcol { get; set; }
        //SIAN
        public bool? sianswSfuso { get; set; }
        public bool? sianswBiologico { get; set; }
        public string sianMacroArea { get; set; }
        public string sianOrigineSpecifica { get; set; }
        //CONAI
        public string ConaiTipo { get; set; }
        public decimal? ConaiPeso { get; set; }
        //Gestione Produttore
        public string Produttore { get; set; }
        public string CodiceCatalogo { get; set; }

        /// <summary>
        /// Optional link to another article id for SIAN, null when absent.
        /// </summary>
        public int? IdArticoloSian { get; set; }

        /// <summary>
        /// The one property with a backing field and notification; adding to or removing from the
        /// collection relies on ObservableCollection's own events, not on this setter.
        /// </summary>
        public ObservableCollection<Articoliunitamisure> ListaUnitaMisure
        {
            get
            {
                return listaunitamisure;
            }
            set
            {
                // Stored before the notification so that handlers reading ListaUnitaMisure already
                // see the new collection.
                listaunitamisure = value;
                OnPropertyChanged("ListaUnitaMisure");
            }
        }
    }
}
