/*
 * Holds an article as an Entity Framework entity. Scalar properties carry the row's columns, many
 * of them nullable Id columns. Virtual properties reach related rows: either one related object,
 * or a List of the rows that refer to this article. The constructor gives every List navigation an
 * empty list, so a new article can take related rows at once, while single-object navigations
 * start null until they are set or loaded. Several tables, articoli among them, are reached
 * through more than one navigation, told apart by a suffix on the navigation's name.
 */
using System.ComponentModel.DataAnnotations;
using System.ComponentModel.DataAnnotations.Schema;

namespace Libreria.Model
{
    /// <summary>
    /// ENTITY FRAMEWORK
    /// Tabella articoli
    /// </summary>
    public class articoli
    {
        /// <summary>
        /// Id is a plain int, so like the other non-nullable ints it is 0 on a new object until a
        /// value is given.
        /// </summary>
        public int Id { get; set; }
        public string UtfArticolo { get; set; }
        public string UtfTipoContrassegno { get; set; }
        public string UtfTaglioContrassegno { get; set; }
        public string IntraNomenclatura { get; set; }
        /// <summary>
        /// Each int? column here can be null, which leaves the matching reference unset; code
        /// reading one must check HasValue before using the number.
        /// </summary>
        public int? IdFornitoreAbituale { get; set; }
        public int? IdFornitoreArt74 { get; set; }
        public int? IdDepositoPreferenziale { get; set; }
        /// <summary>
        /// The six tc columns match six navigations to tagliecoloritb further down, whose names end
        /// with the same column names; all six point to the same entity type.
        /// </summary>
        public int? tcIdColore { get; set; }
        public int? tcIdTessuto { get; set; }
        public int? tcIdSettore { get; set; }
        public int? tcIdMotivo { get; set; }
        public int? tcIdCollezione { get; set; }
        public int? tcIdStagione { get; set; }
        public int? IdUnitaMisura { get; set; }
        /// <summary>
        /// IdUnitaMisura and htlIdUnitaMisura both lead to unitamisure, through the unitamisure and
        /// unitamisure_htlIdUnitaMisura navigations respectively.
        /// </summary>
        public int? htlIdUnitaMisura { get; set; }
        public int? IdGruppoMerce { get; set; }
        public int? IdCategoriaProvvigionale { get; set; }
        public int? IdSottocontoVendita { get; set; }
        public int? IdSottocontoAcquisti { get; set; }
        /// <summary>
        /// String is the same type as string; the ? lets AreaGeografica be null under nullable
        /// reference checks, a mark that the other string columns do not carry.
        /// </summary>
        public String? AreaGeografica { get; set; }
        /// <summary>
        /// IdAziende is a short and IdProduttore an Int16?, which is the same 16-bit type, so both
        /// hold only -32768 to 32767, unlike the int keys around them; only IdProduttore can be
        /// null.
        /// </summary>
        public short IdAziende { get; set; }
        public Int16? IdProduttore { get; set; }
        public string CodiceIva { get; set; }
        public int? IdCodiceArticoloVuoto { get; set; }
        public int? IdCategoriaScontoVendita { get; set; }
        public int? IdCategoriaScontoAcquisti { get; set; }
        public int? IdArticoloFatturaDifferita { get; set; }
        public int? htlIdArticoloScarico { get; set; }
        /// <summary>
        /// IdRisorsa is not nullable, so every article stores a number here, 0 if it was never set.
        /// </summary>
        public int IdRisorsa { get; set; }
        public int? IdArticoloSian { get; set; }
        /// <summary>
        /// These decimal? values keep null apart from zero: an unset PrezzoVendita is null, not 0,
        /// so sums and comparisons over these columns must handle null first.
        /// </summary>
        public decimal? PesoLordo { get; set; }
        public decimal? PesoNetto { get; set; }
        public decimal? Volume { get; set; }
        public decimal? RicaricaMinima { get; set; }
        public decimal? CoefficienteCarico { get; set; }
        public decimal? CoefficienteScarico { get; set; }
        public decimal? PrezzoVendita { get; set; }
        public decimal? PrezzoAcquisto { get; set; }
        public decimal? UtfCapacita { get; set; }
        public decimal? UtfGrado01 { get; set; }
        public decimal? UtfGrado02 { get; set; }
        public decimal? Capacita { get; set; }
        public decimal? PezziPerConfezione { get; set; }
        public decimal? CoefficienteVendita { get; set; }
        public decimal? ConaiPeso { get; set; }
        public string htlTipoServizio { get; set; }
        public string TipoServizioParcellazione { get; set; }
        /// <summary>
        /// Flags mix bool and bool?: swMatricole, swMetel and the other plain bool columns are
        /// false when not set, while the bool? ones also allow null as a third state.
        /// </summary>
        public bool? swUtfAlcol { get; set; }
        public bool swMatricole { get; set; }
        public bool swMetel { get; set; }
        public bool? htlswGPAMenuPrezzoFisso { get; set; }
        public int? IdChannelManager { get; set; }
        public string CodiceChannelManager { get; set; }
        public string Codice { get; set; }
        public string htlTipoPrezzo { get; set; }
        public string Descrizione { get; set; }
        public string TipoCarico { get; set; }
        public string TipoScarico { get; set; }
        public string TipoArticolo { get; set; }
        /// <summary>
        /// ComposizioneColli, like CoefficienteColli below, is a byte, so it holds only 0 to 255
        /// and is 0 on a new object.
        /// </summary>
        public byte ComposizioneColli { get; set; }
        public bool swPrezziIvati { get; set; }
        public bool swScadenze { get; set; }
        public bool swLotti { get; set; }
        public string GestioneMatricole { get; set; }
        public bool? swMaterialeInvenduto { get; set; }
        public string DescrizioneAnalitica { get; set; }
        public string DescrizioneAggiuntiva { get; set; }
        public string Immagine { get; set; }
        public int? AnnoProduzione { get; set; }
        public int? IdArticoloLicenza { get; set; }
        public int? IdArticoloCanone { get; set; }
        public string DescrizioneRegistratoreCassa { get; set; }
        public int? FitoNumeroRegistrazione { get; set; }
        public string UtfFamiglia { get; set; }
        public bool? UtfswIGP { get; set; }
        public int? IntraCPA2008 { get; set; }
        public string IntraProvinciaOrigine { get; set; }
        public bool? htlswAddebitoPersona { get; set; }
        public bool? htlswIncidenzaSalaBreakfast { get; set; }
        public bool? htlswIncidenzaSalaLunch { get; set; }
        public bool? htlswIncidenzaSalaDinner { get; set; }
        public int? htlIdAddebito { get; set; }
        public bool? htlswGestionePuntiAddebito { get; set; }
        public bool? swCodiceIvaServiziAlberghieri { get; set; }
        public int? htlswPiattoLibero { get; set; }
        public string CodiceCatalogo { get; set; }
        public string CodiceFrigobar { get; set; }
        public bool? swRichiestaDescrizioneAggiuntiva { get; set; }
        public bool? swPiattoFreddo { get; set; }
        public bool? sianswSfuso { get; set; }
        public bool? sianswBiologico { get; set; }
        public string sianOrigineSpecifica { get; set; }
        public int? AnniRinnovo { get; set; }
        public string ConaiTipo { get; set; }
        public bool? swLottoAutomatico { get; set; }
        public bool? swLottoDataCarico { get; set; }
        public string ModuliCollegati { get; set; }
        public string GestioneScadenze { get; set; }
        public bool? swLottiSoloDataCarico { get; set; }
        public bool? swEscludiScontrino { get; set; }
        public int? MesiScadenzaVendita { get; set; }
        public string Colore { get; set; }
        /// <summary>
        /// htlPeriodicita is a byte?, so it is either null or a value from 0 to 255.
        /// </summary>
        public byte? htlPeriodicita { get; set; }
        /// <summary>
        /// DataFineUtilizzo is null when no date has been stored, which is distinct from any real
        /// DateTime value.
        /// </summary>
        public DateTime? DataFineUtilizzo { get; set; }
        public byte CoefficienteColli { get; set; }
        public bool? htlswVenditaPeso { get; set; }
        public bool? swPrezzoPezzi { get; set; }
        public string NomeScientifico { get; set; }
        public string sianMacroArea { get; set; }
        /// <summary>
        /// Each List navigation holds rows of another table that relate to this article. Being
        /// virtual, it can be overridden by Entity Framework proxies to load on first access when
        /// lazy loading is on. The ? only allows null to be assigned later, since the constructor
        /// fills every one.
        /// </summary>
        public virtual List<movimentimagazzinodistinta>? movimentimagazzinodistinta { get; set; }
        /// <summary>
        /// Where one table is reached by several Lists, as movimentimagazzinodistinta is here, each
        /// List stands for a separate relationship, because Entity Framework ties a navigation to
        /// one relationship only; the suffix keeps the names apart.
        /// </summary>
        public virtual List<movimentimagazzinodistinta>? movimentimagazzinodistinta_IdArticoloSostitutivo { get; set; }
        public virtual List<dafatturare>? dafatturare { get; set; }
        public virtual List<budgethotel>? budgethotel { get; set; }
        public virtual List<movimentihaccp>? movimentihaccp { get; set; }
        public virtual List<dgristo>? dgristo_CodiceAddebitoCoperto { get; set; }
        public virtual List<dgristo>? dgristo_CodiceAddebitoServizio { get; set; }
        public virtual List<dgristo>? dgristo_CodiceAddebito { get; set; }
        /// <summary>
        /// Six Lists of dgparcellazione reach the same table, each through its own relationship, so
        /// one dgparcellazione row may appear in more than one of them.
        /// </summary>
        public virtual List<dgparcellazione>? dgparcellazione_IdServizioCompenso { get; set; }
        public virtual List<dgparcellazione>? dgparcellazione_IdServizioMovimentiContabili { get; set; }
        public virtual List<dgparcellazione>? dgparcellazione_IdServizioMovimentiIVA { get; set; }
        public virtual List<dgparcellazione>? dgparcellazione_IdServizioCedoliniPaga { get; set; }
        public virtual List<dgparcellazione>? dgparcellazione_IdServizioDeleghe { get; set; }
        public virtual List<dgparcellazione>? dgparcellazione_IdServizioFattura { get; set; }
        public virtual List<preventiviimpegno>? preventiviimpegno { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti { get; set; }
        public virtual List<raccordihotelmovimenti>? raccordihotelmovimenti_IdArticoloAcquisizione { get; set; }
        public virtual List<raggruppamentoarticolidettaglio>? raggruppamentoarticolidettaglio { get; set; }
        /// <summary>
        /// Single-object navigations such as clifor and deposito are not set by the constructor and
        /// stay null until they are assigned or loaded; clifor and clifor_IdFornitoreArt74 both
        /// reach the clifor table.
        /// </summary>
        public virtual clifor clifor { get; set; }
        public virtual clifor clifor_IdFornitoreArt74 { get; set; }
        public virtual deposito deposito { get; set; }
        public virtual List<commesse>? commesse { get; set; }
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli { get; set; }
        public virtual List<movimentimagazzinoarticoli>? movimentimagazzinoarticoli_IdArticoloSian { get; set; }
        public virtual List<matrimonimenu>? matrimonimenu { get; set; }
        public virtual List<prodottiinterno>? prodottiinterno { get; set; }
        public virtual List<prodottiinterno>? prodottiinterno_IdArticoliFatturazione { get; set; }
        public virtual List<agentiprovvigioni>? agentiprovvigioni { get; set; }
        public virtual List<anagrafica>? anagrafica { get; set; }
        public virtual List<prenotazioniaddebiti>? prenotazioniaddebiti { get; set; }
        public virtual List<pacchettiaddebiti>? pacchettiaddebiti { get; set; }
        public virtual List<servizireparti>? servizireparti { get; set; }
        public virtual List<matrimoniaddebiti>? matrimoniaddebiti { get; set; }
        public virtual List<ctrhotelprezzi>? ctrhotelprezzi { get; set; }
        public virtual List<ctrhoteladdebiti>? ctrhoteladdebiti { get; set; }
        public virtual List<tipologierisorse>? tipologierisorse { get; set; }
        public virtual List<promozioniarticoli>? promozioniarticoli { get; set; }
        public virtual List<articoliannotazioni>? articoliannotazioni { get; set; }
        public virtual List<articolibarcode>? articolibarcode { get; set; }
        public virtual List<articoliclifor>? articoliclifor { get; set; }
        public virtual List<articolideposito>? articolideposito { get; set; }
        public virtual List<articolidistintabase>? articolidistintabase { get; set; }
        public virtual List<articolidistintabase>? articolidistintabase_IdArticoloFiglio { get; set; }
        public virtual List<articolimanutenzioni>? articolimanutenzioni { get; set; }
        public virtual List<articoliricambiconsumabili>? articoliricambiconsumabili { get; set; }
        public virtual List<articoliricambiconsumabili>? articoliricambiconsumabili_IdArticoloVendibile { get; set; }
        public virtual List<articoliricambiconsumabili>? articoliricambiconsumabili_IdArticoloNonVendibile { get; set; }
        public virtual List<articoliscadenze>? articoliscadenze { get; set; }
        public virtual List<articolisostitutivi>? articolisostitutivi { get; set; }
        public virtual List<articolisostitutivi>? articolisostitutivi_IdSostitutivo { get; set; }
        public virtual List<articolitaglie>? articolitaglie { get; set; }
        public virtual List<articoliunitamisure>? articoliunitamisure { get; set; }
        /// <summary>
        /// All six of these are tagliecoloritb objects, and keeping them as separate navigations
        /// lets the same tagliecoloritb row serve in different roles for different articles.
        /// </summary>
        public virtual tagliecoloritb tagliecoloritb_tcIdColore { get; set; }
        public virtual tagliecoloritb tagliecoloritb_tcIdTessuto { get; set; }
        public virtual tagliecoloritb tagliecoloritb_tcIdSettore { get; set; }
        public virtual tagliecoloritb tagliecoloritb_tcIdMotivo { get; set; }
        public virtual tagliecoloritb tagliecoloritb_tcIdCollezione { get; set; }
        public virtual tagliecoloritb tagliecoloritb_tcIdStagione { get; set; }
        public virtual unitamisure unitamisure { get; set; }
        public virtual unitamisure unitamisure_htlIdUnitaMisura { get; set; }
        public virtual List<ctrhotelprezzidata>? ctrhotelprezzidata { get; set; }
        public virtual List<serviziquote>? serviziquote { get; set; }
        public virtual gruppimerce gruppimerce { get; set; }
        public virtual List<ctrhotelprezziservizi>? ctrhotelprezziservizi { get; set; }
        public virtual List<movimentiparcellazione>? movimentiparcellazione { get; set; }
        public virtual List<movimentiapparticoli>? movimentiapparticoli { get; set; }
        public virtual categoriaprovvigioni categoriaprovvigioni { get; set; }
        /// <summary>
        /// schedecontabili is reached twice, once for IdSottocontoVendita and once for
        /// IdSottocontoAcquisti, so each of those columns has its own navigation.
        /// </summary>
        public virtual schedecontabili schedecontabili_IdSottocontoVendita { get; set; }
        public virtual schedecontabili schedecontabili_IdSottocontoAcquisti { get; set; }
        public virtual zone zone { get; set; }
        public virtual List<addebiti>? addebiti { get; set; }
        public virtual List<stampantiruoli>? stampantiruoli { get; set; }
        public virtual aziende aziende { get; set; }
        public virtual produttori produttori { get; set; }
        public virtual codiciiva codiciiva { get; set; }
        /// <summary>
        /// The table refers to itself. Each of the four single articoli navigations here sits next
        /// to a List of articoli whose name adds a trailing s, one pair for each of the
        /// IdCodiceArticoloVuoto, IdArticoloFatturaDifferita, htlIdArticoloScarico and
        /// IdArticoloSian columns. Walking these links with both ends loaded can lead back to the
        /// same objects.
        /// </summary>
        public virtual articoli articoli_IdCodiceArticoloVuoto { get; set; }
        public virtual List<articoli>? articoli_IdCodiceArticoloVuotos { get; set; }
        public virtual categoriasconto categoriasconto_IdCategoriaScontoVendita { get; set; }
        public virtual categoriasconto categoriasconto_IdCategoriaScontoAcquisti { get; set; }
        public virtual articoli articoli_IdArticoloFatturaDifferita { get; set; }
        public virtual List<articoli>? articoli_IdArticoloFatturaDifferitas { get; set; }
        public virtual articoli articoli_htlIdArticoloScarico { get; set; }
        public virtual List<articoli>? articoli_htlIdArticoloScaricos { get; set; }
        public virtual risorse risorse { get; set; }
        public virtual articoli articoli_IdArticoloSian { get; set; }
        public virtual List<articoli>? articoli_IdArticoloSians { get; set; }
        public virtual List<prezzinettiarticoli>? prezzinettiarticoli { get; set; }
        public virtual List<obvitix>? obvitix { get; set; }
        public virtual List<cassadettaglio>? cassadettaglio { get; set; }
        public virtual List<traduzioni>? traduzioni { get; set; }
        public virtual List<ctrhotelstoricoprezzi>? ctrhotelstoricoprezzi { get; set; }

        /// <summary>
        /// Starts all 65 List navigations as empty lists, so code can call Add on a new article
        /// without a null check; the scalar columns and the single-object navigations keep their
        /// defaults. When Entity Framework loads related rows, it can add them to these same lists.
        /// </summary>
        public articoli()
        {
            // The lines follow the List declarations above in the same order, one for each, so a
            // List navigation added to the class needs a line here too or it starts null.
            this.movimentimagazzinodistinta = new List<movimentimagazzinodistinta>();
            this.movimentimagazzinodistinta_IdArticoloSostitutivo = new List<movimentimagazzinodistinta>();
            this.dafatturare = new List<dafatturare>();
            this.budgethotel = new List<budgethotel>();
            this.movimentihaccp = new List<movimentihaccp>();
            this.dgristo_CodiceAddebitoCoperto = new List<dgristo>();
            this.dgristo_CodiceAddebitoServizio = new List<dgristo>();
            this.dgristo_CodiceAddebito = new List<dgristo>();
            this.dgparcellazione_IdServizioCompenso = new List<dgparcellazione>();
            this.dgparcellazione_IdServizioMovimentiContabili = new List<dgparcellazione>();
            this.dgparcellazione_IdServizioMovimentiIVA = new List<dgparcellazione>();
            this.dgparcellazione_IdServizioCedoliniPaga = new List<dgparcellazione>();
            this.dgparcellazione_IdServizioDeleghe = new List<dgparcellazione>();
            this.dgparcellazione_IdServizioFattura = new List<dgparcellazione>();
            this.preventiviimpegno = new List<preventiviimpegno>();
            this.raccordihotelmovimenti = new List<raccordihotelmovimenti>();
            this.raccordihotelmovimenti_IdArticoloAcquisizione = new List<raccordihotelmovimenti>();
            this.raggruppamentoarticolidettaglio = new List<raggruppamentoarticolidettaglio>();
            this.commesse = new List<commesse>();
            this.movimentimagazzinoarticoli = new List<movimentimagazzinoarticoli>();
            this.movimentimagazzinoarticoli_IdArticoloSian = new List<movimentimagazzinoarticoli>();
            this.matrimonimenu = new List<matrimonimenu>();
            this.prodottiinterno = new List<prodottiinterno>();
            this.prodottiinterno_IdArticoliFatturazione = new List<prodottiinterno>();
            this.agentiprovvigioni = new List<agentiprovvigioni>();
            this.anagrafica = new List<anagrafica>();
            this.prenotazioniaddebiti = new List<prenotazioniaddebiti>();
            this.pacchettiaddebiti = new List<pacchettiaddebiti>();
            this.servizireparti = new List<servizireparti>();
            this.matrimoniaddebiti = new List<matrimoniaddebiti>();
            this.ctrhotelprezzi = new List<ctrhotelprezzi>();
            this.ctrhoteladdebiti = new List<ctrhoteladdebiti>();
            this.tipologierisorse = new List<tipologierisorse>();
            this.promozioniarticoli = new List<promozioniarticoli>();
            this.articoliannotazioni = new List<articoliannotazioni>();
            this.articolibarcode = new List<articolibarcode>();
            this.articoliclifor = new List<articoliclifor>();
            this.articolideposito = new List<articolideposito>();
            this.articolidistintabase = new List<articolidistintabase>();
            this.articolidistintabase_IdArticoloFiglio = new List<articolidistintabase>();
            this.articolimanutenzioni = new List<articolimanutenzioni>();
            this.articoliricambiconsumabili = new List<articoliricambiconsumabili>();
            this.articoliricambiconsumabili_IdArticoloVendibile = new List<articoliricambiconsumabili>();
            this.articoliricambiconsumabili_IdArticoloNonVendibile = new List<articoliricambiconsumabili>();
            this.articoliscadenze = new List<articoliscadenze>();
            this.articolisostitutivi = new List<articolisostitutivi>();
            this.articolisostitutivi_IdSostitutivo = new List<articolisostitutivi>();
            this.articolitaglie = new List<articolitaglie>();
            this.articoliunitamisure = new List<articoliunitamisure>();
            // These lists match properties that are declared after the single navigations to
            // tagliecoloritb and unitamisure, which are not initialized here.
            this.ctrhotelprezzidata = new List<ctrhotelprezzidata>();
            this.serviziquote = new List<serviziquote>();
            this.ctrhotelprezziservizi = new List<ctrhotelprezziservizi>();
            this.movimentiparcellazione = new List<movimentiparcellazione>();
            this.movimentiapparticoli = new List<movimentiapparticoli>();
            this.addebiti = new List<addebiti>();
            this.stampantiruoli = new List<stampantiruoli>();
            // The four self-referencing Lists start empty too, so a new article has no other
            // article pointing at it until rows are added.
            this.articoli_IdCodiceArticoloVuotos = new List<articoli>();
            this.articoli_IdArticoloFatturaDifferitas = new List<articoli>();
            this.articoli_htlIdArticoloScaricos = new List<articoli>();
            this.articoli_IdArticoloSians = new List<articoli>();
            // The last five lists match the last five properties declared, which completes the
            // set.
            this.prezzinettiarticoli = new List<prezzinettiarticoli>();
            this.obvitix = new List<obvitix>();
            this.cassadettaglio = new List<cassadettaglio>();
            this.traduzioni = new List<traduzioni>();
            this.ctrhotelstoricoprezzi = new List<ctrhotelstoricoprezzi>();
        }
    }
}
