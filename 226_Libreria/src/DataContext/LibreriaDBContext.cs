/*
 * Declares the Entity Framework Core context for the Libreria data layer as two partial
 * declarations of LibreriaDBContext in one file. The first declaration exposes DbSet properties
 * for the entity classes of Libreria.Model. It also points each instance at SQL Server through
 * OnConfiguring, taking a connection string from InfoGlobali that depends on whether the
 * Databaseelaborato value given to the constructor is null or empty. The second declaration builds
 * the model in OnModelCreating by passing one mapping object per entity from
 * Libreria.DataContext.Mapping to ModelBuilder.ApplyConfiguration. The only per-instance state is
 * Databaseelaborato, which is fixed at construction; the model does not read it, so every instance
 * shares one model whatever database it targets. The nullable directive stops compiler warnings
 * about the DbSet properties, which no constructor assigns, and about Databaseelaborato, which the
 * parameterless constructor leaves null.
 */
#nullable disable
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext
{
    public partial class LibreriaDBContext : DbContext
    {
        /// <summary>
        /// Stores the argument exactly as passed, with no trimming and no null or empty check;
        /// OnConfiguring chooses the connection string later. So new LibreriaDBContext(null) and
        /// new LibreriaDBContext("") use the same connection as the parameterless constructor. A
        /// value such as "  " is not empty, so it reaches InfoGlobali.StringaConnessioneDB
        /// unchanged. Like the other constructor, this one passes no DbContextOptions to the base
        /// class, which leaves OnConfiguring as the place where the provider is chosen.
        /// </summary>
        public LibreriaDBContext(string databaseelaborato)
        {
            // Databaseelaborato has only a getter, so only a constructor can assign it; once an
            // instance exists, its value no longer changes.
            this.Databaseelaborato = databaseelaborato;
        }

        /// <summary>
        /// Leaves Databaseelaborato null, which sends OnConfiguring down the branch that calls
        /// StringaConnessioneDB with no argument. A public constructor without parameters is also
        /// what a new() generic constraint needs. EF Core design-time tools can also create the
        /// context through it when nothing else tells them how.
        /// </summary>
        public LibreriaDBContext()
        {
        }

        /// <summary>
        /// By EF Core convention, each DbSet property name is the default table name for bridator entity
        /// unless the model configuration maps it elsewhere. Renaming a property can point queries
        /// and migrations at a different table. The property names match the entity class names, so
        /// the lowercase names are kept as they stand.
        /// </summary>
        public DbSet<acciseregistri> acciseregistri { get; set; }
        /// <summary>
        /// EF Core assigns a DbSet object to each settable DbSet property when the context is
        /// constructed, so these properties are not null when read even though no constructor sets
        /// them. The anno set is a separate entity type. Reading an acciseregistri row together
        /// with its per-year rows therefore means querying both sets, or using navigation
        /// properties if the entity classes declare them.
        /// </summary>
        public DbSet<acciseregistrianno> acciseregistrianno { get; set; }
        public DbSet<acconticedolini> acconticedolini { get; set; }
        public DbSet<account> account { get; set; }
        public DbSet<addebiti> addebiti { get; set; }
        public DbSet<addebitiannotazioni> addebitiannotazioni { get; set; }
        public DbSet<agenda> agenda { get; set; }
        /// <summary>
        /// Sets that share a prefix, like agenti with agentibudget, agenticlifor, agentiprovvigioni
        /// and agentisubagenti, are still independent sets to EF Core. This file declares no
        /// relationship between them, so any link comes from the entity classes or their mapping
        /// configurations. Removing an agenti row through the context makes EF Core act on rows in
        /// the other sets only if such a relationship, with a delete behaviour, is configured
        /// there.
        /// </summary>
        public DbSet<agenti> agenti { get; set; }
        public DbSet<agentibudget> agentibudget { get; set; }
        public DbSet<agenticlifor> agenticlifor { get; set; }
        public DbSet<agentiprovvigioni> agentiprovvigioni { get; set; }
        public DbSet<agentisubagenti> agentisubagenti { get; set; }
        public DbSet<aggiornamentocontratti> aggiornamentocontratti { get; set; }
        /// <summary>
        /// The anagrafica sets are kept together: the master record plus bridator per-year, family,
        /// deduction, income and history tables. Related data is looked up through these separate
        /// sets, not through one combined table.
        /// </summary>
        public DbSet<anagrafica> anagrafica { get; set; }
        /// <summary>
        /// Find on any of these sets first looks among the entities this instance already tracks.
        /// It queries the database only when no tracked entity has that key, and it returns null
        /// when no row matches. For a composite key, the values must be passed in the order the
        /// mapping defines the key parts.
        /// </summary>
        public DbSet<anagraficacarichi> anagraficacarichi { get; set; }
        public DbSet<anagraficadati770> anagraficadati770 { get; set; }
        public DbSet<anagraficadatiannuali> anagraficadatiannuali { get; set; }
        public DbSet<anagraficafamiliari> anagraficafamiliari { get; set; }
        public DbSet<anagraficaoneri> anagraficaoneri { get; set; }
        public DbSet<anagraficaredditi> anagraficaredditi { get; set; }
        public DbSet<anagraficastorico> anagraficastorico { get; set; }
        public DbSet<annotazioni> annotazioni { get; set; }
        public DbSet<annotazioni770> annotazioni770 { get; set; }
        public DbSet<annotazionipreparazionecamere> annotazionipreparazionecamere { get; set; }
        /// <summary>
        /// LINQ written against a set such as apprendistato does not run while it is being
        /// composed. It is translated to SQL and sent to SQL Server only when enumerated, for
        /// example by ToList, First or a foreach. A query built once and enumerated twice goes to
        /// the database twice.
        /// </summary>
        public DbSet<apprendistato> apprendistato { get; set; }
        public DbSet<apprendistatoanzianita> apprendistatoanzianita { get; set; }
        public DbSet<apprendistatodecorrenze> apprendistatodecorrenze { get; set; }
        public DbSet<apprendistatovalori> apprendistatovalori { get; set; }
        /// <summary>
        /// Queries on these sets return entities tracked by this instance by default. Reading an
        /// article that is already tracked hands back the same object and keeps its in-memory
        /// values, including unsaved edits, instead of refreshing them from the row. For read-only
        /// listings, AsNoTracking skips that bookkeeping and returns fresh objects on every query.
        /// </summary>
        public DbSet<articoli> articoli { get; set; }
        public DbSet<articoliannotazioni> articoliannotazioni { get; set; }
        public DbSet<articolibarcode> articolibarcode { get; set; }
        public DbSet<articoliclifor> articoliclifor { get; set; }
        public DbSet<articolideposito> articolideposito { get; set; }
        public DbSet<articolidistintabase> articolidistintabase { get; set; }
        public DbSet<articolimanutenzioni> articolimanutenzioni { get; set; }
        public DbSet<articoliricambiconsumabili> articoliricambiconsumabili { get; set; }
        public DbSet<articoliscadenze> articoliscadenze { get; set; }
        public DbSet<articolisostitutivi> articolisostitutivi { get; set; }
        public DbSet<articolicategoriasconti> articolicategoriasconti { get; set; }
        public DbSet<articolitaglie> articolitaglie { get; set; }
        public DbSet<articoliunitamisure> articoliunitamisure { get; set; }
        public DbSet<assegnazioni> assegnazioni { get; set; }
        public DbSet<assistenza> assistenza { get; set; }
        public DbSet<attivazioni> attivazioni { get; set; }
        /// <summary>
        /// autorizzazionecigdettaglio comes before autorizzazionicig because the list follows
        /// names, not parent before child. EF Core builds the model from all the sets at once, so
        /// the position of a declaration has no effect on the model or on the order of SQL
        /// commands.
        /// </summary>
        public DbSet<autorizzazionecigdettaglio> autorizzazionecigdettaglio { get; set; }
        public DbSet<autorizzazionicig> autorizzazionicig { get; set; }
        public DbSet<autorizzazionicigsr41> autorizzazionicigsr41 { get; set; }
        /// <summary>
        /// The aziende sets hold company-level data and bridator per-year and per-agency children.
        /// Several of them pair a base set with an "anno" or "datiannuali" set that keeps values by
        /// year.
        /// </summary>
        public DbSet<aziende> aziende { get; set; }
        /// <summary>
        /// Adding rows to several of these sets and calling SaveChanges once sends all the inserts
        /// together. With a relational provider such as SQL Server, SaveChanges wraps them in a
        /// single transaction by default, so a failure on one row rolls back the others and the
        /// database is left as it was before the call.
        /// </summary>
        public DbSet<aziendeappalto> aziendeappalto { get; set; }
        public DbSet<aziendeappaltocommessa> aziendeappaltocommessa { get; set; }
        public DbSet<aziendeattivita> aziendeattivita { get; set; }
        public DbSet<aziendeattivitacontratti> aziendeattivitacontratti { get; set; }
        public DbSet<aziendeattivitadatiannuali> aziendeattivitadatiannuali { get; set; }
        public DbSet<aziendeattivitaenti> aziendeattivitaenti { get; set; }
        public DbSet<aziendecantieri> aziendecantieri { get; set; }
        public DbSet<aziendecarichprinevani> aziendecarichprinevani { get; set; }
        public DbSet<aziendedatiannuali> aziendedatiannuali { get; set; }
        public DbSet<aziendeenti> aziendeenti { get; set; }
        public DbSet<aziendeentiintegrazioni> aziendeentiintegrazioni { get; set; }
        public DbSet<aziendeentireferenteunico> aziendeentireferenteunico { get; set; }
        public DbSet<aziendeinailartigiani> aziendeinailartigiani { get; set; }
        public DbSet<aziendeinailartigianianno> aziendeinailartigianianno { get; set; }
        public DbSet<aziendeinailcontributi> aziendeinailcontributi { get; set; }
        public DbSet<aziendeinailposizioni> aziendeinailposizioni { get; set; }
        public DbSet<aziendeinailposizionianno> aziendeinailposizionianno { get; set; }
        public DbSet<aziendeparcellazione> aziendeparcellazione { get; set; }
        public DbSet<aziendesedi> aziendesedi { get; set; }
        public DbSet<aziendestudio> aziendestudio { get; set; }
        public DbSet<bancaore> bancaore { get; set; }
        public DbSet<budgetcontab> budgetcontab { get; set; }
        public DbSet<budgetcontabconti> budgetcontabconti { get; set; }
        public DbSet<budgetcontabvalori> budgetcontabvalori { get; set; }
        public DbSet<budgethotel> budgethotel { get; set; }
        public DbSet<caaf> caaf { get; set; }
        public DbSet<camerierepiani> camerierepiani { get; set; }
        public DbSet<canali> canali { get; set; }
        public DbSet<cancellationpolicy> cancellationpolicy { get; set; }
        public DbSet<cancellationpolicymetodi> cancellationpolicymetodi { get; set; }
        public DbSet<cancellationpolicyperiodi> cancellationpolicyperiodi { get; set; }
        public DbSet<caratteristicherisorse> caratteristicherisorse { get; set; }
        public DbSet<carteaddebito> carteaddebito { get; set; }
        /// <summary>
        /// DbSet.Local exposes only the rows of that set that this instance is tracking, including
        /// added rows not yet saved. It is not a query: a row that was never loaded or added
        /// through this instance does not appear in it, however many rows the table holds.
        /// </summary>
        public DbSet<cassa> cassa { get; set; }
        public DbSet<cassaacconti> cassaacconti { get; set; }
        public DbSet<cassadettaglio> cassadettaglio { get; set; }
        public DbSet<cassaincassi> cassaincassi { get; set; }
        public DbSet<cassaiva> cassaiva { get; set; }
        public DbSet<cassatassasoggiorno> cassatassasoggiorno { get; set; }
        public DbSet<casseedili> casseedili { get; set; }
        public DbSet<casseediliconticorrenti> casseediliconticorrenti { get; set; }
        public DbSet<casseedilicontributi> casseedilicontributi { get; set; }
        public DbSet<casseediliminimi> casseediliminimi { get; set; }
        public DbSet<categoriaprovvigioni> categoriaprovvigioni { get; set; }
        public DbSet<categoriasconto> categoriasconto { get; set; }
        public DbSet<causalicontabili> causalicontabili { get; set; }
        public DbSet<causalitrasporto> causalitrasporto { get; set; }
        /// <summary>
        /// Loading a cedolini row in one query together with related rows from the sibling cedolini
        /// sets needs navigation properties on the entity classes and Include. Without them, each
        /// sibling set is queried separately, usually filtered by the key values of the cedolini
        /// row.
        /// </summary>
        public DbSet<cedolini> cedolini { get; set; }
        public DbSet<cedolinianf> cedolinianf { get; set; }
        public DbSet<cedolinibancaore> cedolinibancaore { get; set; }
        public DbSet<cedolinicommesse> cedolinicommesse { get; set; }
        public DbSet<cedolinicommittenti> cedolinicommittenti { get; set; }
        public DbSet<cedolinicorpo> cedolinicorpo { get; set; }
        public DbSet<cedolinidmag> cedolinidmag { get; set; }
        public DbSet<cedolinienti> cedolinienti { get; set; }
        public DbSet<cedolinieventi> cedolinieventi { get; set; }
        public DbSet<cedolinieventicalcoli> cedolinieventicalcoli { get; set; }
        public DbSet<cedolinieventiedilizia> cedolinieventiedilizia { get; set; }
        public DbSet<cedolininumerazioni> cedolininumerazioni { get; set; }
        public DbSet<cedolinipiede> cedolinipiede { get; set; }
        public DbSet<cedoliniratei> cedoliniratei { get; set; }
        public DbSet<cedolinitfr> cedolinitfr { get; set; }
        public DbSet<cedolinitipi> cedolinitipi { get; set; }
        public DbSet<cedolinivaloripaga> cedolinivaloripaga { get; set; }
        public DbSet<cedolinivociescluse> cedolinivociescluse { get; set; }
        public DbSet<ceebilancio> ceebilancio { get; set; }
        public DbSet<ceebilancioconti> ceebilancioconti { get; set; }
        public DbSet<ceebilancioni> ceebilancioni { get; set; }
        public DbSet<ceebilancionivalori> ceebilancionivalori { get; set; }
        public DbSet<ceebilanciovalori> ceebilanciovalori { get; set; }
        public DbSet<centricosto> centricosto { get; set; }
        public DbSet<certificazioni> certificazioni { get; set; }
        /// <summary>
        /// When a query is easier to write in SQL, FromSqlRaw or FromSqlInterpolated on a set such
        /// as cespitianagrafica returns entities of that type, tracked as usual. The SQL must
        /// return every column the mapping expects, under the mapped column names, or
        /// materialisation fails.
        /// </summary>
        public DbSet<cespitianagrafica> cespitianagrafica { get; set; }
        public DbSet<cespiticoefficienti> cespiticoefficienti { get; set; }
        public DbSet<cespitigruppi> cespitigruppi { get; set; }
        public DbSet<cespitimovimenti> cespitimovimenti { get; set; }
        public DbSet<cespitiraccordi> cespitiraccordi { get; set; }
        public DbSet<cespitivoci> cespitivoci { get; set; }
        public DbSet<clientictrpaghe> clientictrpaghe { get; set; }
        public DbSet<clientiinterno> clientiinterno { get; set; }
        public DbSet<clientimoduli> clientimoduli { get; set; }
        public DbSet<clientiseriali> clientiseriali { get; set; }
        /// <summary>
        /// Attach and Update both make this instance track an object created elsewhere, such as a
        /// clifor object. Update marks every mapped property as modified, so SaveChanges writes all
        /// columns. Attach marks nothing as modified, so only properties changed after the Attach
        /// call are written.
        /// </summary>
        public DbSet<clifor> clifor { get; set; }
        public DbSet<clifordestinazioni> clifordestinazioni { get; set; }
        public DbSet<codiciiva> codiciiva { get; set; }
        public DbSet<commesse> commesse { get; set; }
        public DbSet<comunicazioni> comunicazioni { get; set; }
        public DbSet<comunicazioniletture> comunicazioniletture { get; set; }
        /// <summary>
        /// EF Core detects changes to entities loaded from these sets by comparing them with a
        /// snapshot taken when they were read. SaveChanges runs that detection itself. For an
        /// entity this instance loaded, setting its properties is enough; no Update call is needed
        /// before saving.
        /// </summary>
        public DbSet<condomini> condomini { get; set; }
        public DbSet<condominiconsuntivo> condominiconsuntivo { get; set; }
        public DbSet<condominidatiannuali> condominidatiannuali { get; set; }
        public DbSet<condominimillesimi> condominimillesimi { get; set; }
        public DbSet<condominimovimenti> condominimovimenti { get; set; }
        public DbSet<condominimovimentidettaglio> condominimovimentidettaglio { get; set; }
        public DbSet<condominimovimentipagamenti> condominimovimentipagamenti { get; set; }
        public DbSet<condominipreventivo> condominipreventivo { get; set; }
        public DbSet<condominiquote> condominiquote { get; set; }
        public DbSet<condominiquotecondomini> condominiquotecondomini { get; set; }
        public DbSet<condominiscale> condominiscale { get; set; }
        public DbSet<condominitabelle> condominitabelle { get; set; }
        public DbSet<condominitabellescale> condominitabellescale { get; set; }
        public DbSet<contatti> contatti { get; set; }
        public DbSet<conticorrenti> conticorrenti { get; set; }
        public DbSet<contrassegni> contrassegni { get; set; }
        public DbSet<contrassegnimovimenti> contrassegnimovimenti { get; set; }
        public DbSet<contratti> contratti { get; set; }
        public DbSet<contrattiferie> contrattiferie { get; set; }
        public DbSet<contrattimaggiorazioni> contrattimaggiorazioni { get; set; }
        public DbSet<corrispettivi> corrispettivi { get; set; }
        public DbSet<corrispettiviconti> corrispettiviconti { get; set; }
        /// <summary>
        /// SaveChanges throws DbUpdateConcurrencyException when an UPDATE or DELETE it sends
        /// affects no row. That happens when the row was deleted since it was read, or, for
        /// entities with a configured concurrency token, when the row was changed in the meantime.
        /// The whole SaveChanges is then rolled back.
        /// </summary>
        public DbSet<ctrhotel> ctrhotel { get; set; }
        public DbSet<ctrhoteladdebiti> ctrhoteladdebiti { get; set; }
        public DbSet<ctrhoteldate> ctrhoteldate { get; set; }
        public DbSet<ctrhotelmodifiche> ctrhotelmodifiche { get; set; }
        public DbSet<ctrhotelprezzi> ctrhotelprezzi { get; set; }
        public DbSet<ctrhotelprezzidata> ctrhotelprezzidata { get; set; }
        public DbSet<ctrhotelprezzipda> ctrhotelprezzipda { get; set; }
        public DbSet<ctrhotelprezziservizi> ctrhotelprezziservizi { get; set; }
        public DbSet<ctrhotelriferimenti> ctrhotelriferimenti { get; set; }
        public DbSet<ctrhotelsconti> ctrhotelsconti { get; set; }
        public DbSet<ctrhotelstagioni> ctrhotelstagioni { get; set; }
        public DbSet<ctrhotelstoricoprezzi> ctrhotelstoricoprezzi { get; set; }
        public DbSet<ctrhoteltipologie> ctrhoteltipologie { get; set; }
        public DbSet<ctrprevedi> ctrprevedi { get; set; }
        public DbSet<dafatturare> dafatturare { get; set; }
        public DbSet<datiedililavoratore> datiedililavoratore { get; set; }
        public DbSet<datiedililavorocantiere> datiedililavorocantiere { get; set; }
        public DbSet<datiedilimalattia> datiedilimalattia { get; set; }
        public DbSet<datiedilirecupprevcompl> datiedilirecupprevcompl { get; set; }
        /// <summary>
        /// AddRange marks every object passed as Added in one call. Related objects reachable
        /// through navigation properties are added too if this instance does not already track
        /// them. Nothing reaches the database until SaveChanges.
        /// </summary>
        public DbSet<datife> datife { get; set; }
        public DbSet<datifedocumenti> datifedocumenti { get; set; }
        public DbSet<datiferighimovimenti> datiferighimovimenti { get; set; }
        public DbSet<datirt> datirt { get; set; }
        public DbSet<deleghe> deleghe { get; set; }
        /// <summary>
        /// Count, Any, Sum and similar operators applied directly to a set run in SQL and load no
        /// rows. The same operators applied after ToList work on the loaded list, so every row is
        /// fetched first; for large sets such as these the position of ToList changes the cost a
        /// great deal.
        /// </summary>
        public DbSet<deposito> deposito { get; set; }
        public DbSet<depositoperiodoutilizzo> depositoperiodoutilizzo { get; set; }
        public DbSet<depositopulizie> depositopulizie { get; set; }
        public DbSet<depositosanificazioni> depositosanificazioni { get; set; }
        public DbSet<depositotemperature> depositotemperature { get; set; }
        public DbSet<dettagliolistinoparcella> dettagliolistinoparcella { get; set; }
        public DbSet<dettagliosx> dettagliosx { get; set; }
        public DbSet<dgcontabilita> dgcontabilita { get; set; }
        public DbSet<obvitix> obvitix { get; set; }
        public DbSet<dgmagazzino> dgmagazzino { get; set; }
        public DbSet<dgpaghe> dgpaghe { get; set; }
        public DbSet<dgparcellazione> dgparcellazione { get; set; }
        public DbSet<dgpresenze> dgpresenze { get; set; }
        public DbSet<dgristo> dgristo { get; set; }
        public DbSet<distintaeffetti> distintaeffetti { get; set; }
        public DbSet<documentiallegati> documentiallegati { get; set; }
        public DbSet<documentimagazzino> documentimagazzino { get; set; }
        public DbSet<effetti> effetti { get; set; }
        public DbSet<elementicalcolo> elementicalcolo { get; set; }
        public DbSet<elementiretributivi> elementiretributivi { get; set; }
        public DbSet<entibilaterali> entibilaterali { get; set; }
        public DbSet<ferieassoggettate> ferieassoggettate { get; set; }
        public DbSet<ferieassoggettateutilizzo> ferieassoggettateutilizzo { get; set; }
        /// <summary>
        /// Queries on different sets of this context can be combined with a LINQ join or with
        /// navigation properties, and EF Core turns them into one SQL statement. This works only
        /// while both sides come from the same instance; mixing sets from two LibreriaDBContext
        /// instances in one query throws.
        /// </summary>
        public DbSet<fondipensione> fondipensione { get; set; }
        public DbSet<fondipensioneprofili> fondipensioneprofili { get; set; }
        public DbSet<frontespizio770> frontespizio770 { get; set; }
        public DbSet<frontespiziocu> frontespiziocu { get; set; }
        public DbSet<ftpaggiornamenti> ftpaggiornamenti { get; set; }
        public DbSet<ftpfaq> ftpfaq { get; set; }
        public DbSet<ftpnews> ftpnews { get; set; }
        public DbSet<ftpscadenze> ftpscadenze { get; set; }
        public DbSet<ftpsezione> ftpsezione { get; set; }
        public DbSet<ftputility> ftputility { get; set; }
        public DbSet<gestionepuntiaddebito> gestionepuntiaddebito { get; set; }
        public DbSet<giacenze> giacenze { get; set; }


        public DbSet<giorniagricoli> giorniagricoli { get; set; }
        public DbSet<giustificativiassenze> giustificativiassenze { get; set; }
        /// <summary>
        /// The async operators such as ToListAsync and SaveChangesAsync work on every set. One
        /// instance allows only one operation at a time, though, and throws if a second query
        /// starts before the first has finished. Parallel work needs one context instance per task.
        /// </summary>
        public DbSet<gpcodiciorario> gpcodiciorario { get; set; }
        public DbSet<gpcodiciorariodettaglio> gpcodiciorariodettaglio { get; set; }
        public DbSet<gpdatigiornalieri> gpdatigiornalieri { get; set; }
        public DbSet<gpdatigiornalieridettaglio> gpdatigiornalieridettaglio { get; set; }
        public DbSet<gpparametriterminale> gpparametriterminale { get; set; }
        public DbSet<gprapportilavoro> gprapportilavoro { get; set; }
        public DbSet<gptimbrature> gptimbrature { get; set; }
        public DbSet<gpturni> gpturni { get; set; }
        public DbSet<gruppimerce> gruppimerce { get; set; }
        /// <summary>
        /// A Where condition that EF Core cannot translate to SQL, such as one calling an ordinary
        /// C# method, throws at run time instead of loading the whole table. Such filtering has to
        /// be rewritten into translatable expressions or applied after the rows are loaded.
        /// </summary>
        public DbSet<housekeeping> housekeeping { get; set; }
        public DbSet<housekeepingdettaglio> housekeepingdettaglio { get; set; }
        public DbSet<housekeepingdettaglioquantita> housekeepingdettaglioquantita { get; set; }
        public DbSet<housekeepingsettoricameriere> housekeepingsettoricameriere { get; set; }
        public DbSet<housekeepingsettoririsorse> housekeepingsettoririsorse { get; set; }
        public DbSet<housekeepingtabelle> housekeepingtabelle { get; set; }
        public DbSet<housekeepingtipicambio> housekeepingtipicambio { get; set; }
        /// <summary>
        /// Skip and Take on these sets become OFFSET and FETCH on SQL Server. Without an OrderBy
        /// before them, SQL Server does not guarantee which rows land on which page, so the same
        /// page number can return different rows on different calls.
        /// </summary>
        public DbSet<inail10sm> inail10sm { get; set; }
        public DbSet<inail10smartigiani> inail10smartigiani { get; set; }
        public DbSet<inail10smcontributiassociativi> inail10smcontributiassociativi { get; set; }
        public DbSet<inail10smretribuzioniesenti> inail10smretribuzioniesenti { get; set; }
        public DbSet<integrazioni> integrazioni { get; set; }
        public DbSet<integrazioniprofili> integrazioniprofili { get; set; }
        public DbSet<interfacciamenti> interfacciamenti { get; set; }
        public DbSet<interni> interni { get; set; }
        public DbSet<interventi> interventi { get; set; }
        public DbSet<intrastat> intrastat { get; set; }
        public DbSet<krivalutzionetfr> krivalutzionetfr { get; set; }
        /// <summary>
        /// The 770 sets come in header and detail pairs, such as latestata770 with ladettaglio770
        /// and ldtestata770 with lddettaglio770. A header is usually saved together with bridator detail
        /// rows.
        /// </summary>
        public DbSet<ladettaglio770> ladettaglio770 { get; set; }
        /// <summary>
        /// ladettaglio770 comes before latestata770 only because of name order. When a header and
        /// its details are added before one SaveChanges, EF Core decides the order of the INSERT
        /// statements from the relationships it knows about, not from declaration order or from the
        /// order of the Add calls.
        /// </summary>
        public DbSet<latestata770> latestata770 { get; set; }
        public DbSet<lavorazione> lavorazione { get; set; }
        public DbSet<lddettaglio770> lddettaglio770 { get; set; }
        public DbSet<ldtestata770> ldtestata770 { get; set; }
        public DbSet<lineavenditeacquisti> lineavenditeacquisti { get; set; }
        public DbSet<liquidazioneiva> liquidazioneiva { get; set; }
        public DbSet<listinovendita> listinovendita { get; set; }
        public DbSet<livelli> livelli { get; set; }
        public DbSet<livellielementi> livellielementi { get; set; }
        public DbSet<logoperazioni> logoperazioni { get; set; }
        public DbSet<logscheduler> logscheduler { get; set; }
        /// <summary>
        /// An instance keeps every entity it has read with tracking until it is disposed, across
        /// all sets. With this many sets, a long-lived instance grows in memory, and change
        /// detection slows at each SaveChanges. Short-lived instances, one per unit of work, avoid
        /// that.
        /// </summary>
        public DbSet<matrimoniaddebiti> matrimoniaddebiti { get; set; }
        public DbSet<matrimoniannotazioni> matrimoniannotazioni { get; set; }
        public DbSet<matrimonicontatti> matrimonicontatti { get; set; }
        public DbSet<matrimonicontattistorico> matrimonicontattistorico { get; set; }
        public DbSet<matrimonieventi> matrimonieventi { get; set; }
        public DbSet<matrimonimenu> matrimonimenu { get; set; }
        public DbSet<matrimonitipieventi> matrimonitipieventi { get; set; }
        public DbSet<memorandum> memorandum { get; set; }
        public DbSet<memorandumdestinatari> memorandumdestinatari { get; set; }
        public DbSet<memorandumletture> memorandumletture { get; set; }
        public DbSet<memorandumnotaspese> memorandumnotaspese { get; set; }
        public DbSet<messaggihotel> messaggihotel { get; set; }
        public DbSet<modellicontabili> modellicontabili { get; set; }
        public DbSet<modellicontabiliconti> modellicontabiliconti { get; set; }
        public DbSet<modellicontabiliiva> modellicontabiliiva { get; set; }
        /// <summary>
        /// Changes to many rows of these sets can also be sent as SQL through
        /// Database.ExecuteSqlRaw. Such statements bypass the change tracker, so entities this
        /// instance has already loaded keep their old values until they are reloaded or queried
        /// again with AsNoTracking.
        /// </summary>
        public DbSet<movimentazionearticoli> movimentazionearticoli { get; set; }
        public DbSet<movimentiapp> movimentiapp { get; set; }
        public DbSet<movimentiapparticoli> movimentiapparticoli { get; set; }
        public DbSet<movimentiapplotti> movimentiapplotti { get; set; }
        public DbSet<movimenticosti> movimenticosti { get; set; }
        public DbSet<movimentihaccp> movimentihaccp { get; set; }
        /// <summary>
        /// Entry(entity).Reload() reads one tracked entity again from the database and discards its
        /// unsaved changes. It is the way to see values written by another instance or by raw SQL
        /// after the entity was loaded.
        /// </summary>
        public DbSet<movimentimagazzino> movimentimagazzino { get; set; }
        public DbSet<movimentimagazzinoarticoli> movimentimagazzinoarticoli { get; set; }
        public DbSet<movimentimagazzinoconti> movimentimagazzinoconti { get; set; }
        public DbSet<movimentimagazzinodistinta> movimentimagazzinodistinta { get; set; }
        public DbSet<movimentimagazzinoesistenza> movimentimagazzinoesistenza { get; set; }
        public DbSet<movimentimagazzinoiva> movimentimagazzinoiva { get; set; }
        public DbSet<movimentiparcellazione> movimentiparcellazione { get; set; }
        public DbSet<movimentitagliecolori> movimentitagliecolori { get; set; }
        public DbSet<notaspese> notaspese { get; set; }
        public DbSet<noteweb> noteweb { get; set; }
        public DbSet<numerazioni> numerazioni { get; set; }
        public DbSet<ospitiparcheggio> ospitiparcheggio { get; set; }
        public DbSet<pacchetti> pacchetti { get; set; }
        public DbSet<pacchettiaddebiti> pacchettiaddebiti { get; set; }
        public DbSet<parcella> parcella { get; set; }
        /// <summary>
        /// A Select projecting into anonymous or other non-entity types fetches only the listed
        /// columns and returns objects that are not tracked. That suits reports over sets such as
        /// partite, but changes made to those objects are never saved.
        /// </summary>
        public DbSet<partite> partite { get; set; }
        public DbSet<partiteincassi> partiteincassi { get; set; }
        public DbSet<partitescadenze> partitescadenze { get; set; }
        public DbSet<pastierogati> pastierogati { get; set; }
        public DbSet<pianoconti> pianoconti { get; set; }
        public DbSet<portospedizioni> portospedizioni { get; set; }
        /// <summary>
        /// When rows are moved between a prenotazioni set and its storicoprenotazioni counterpart,
        /// the Add on one set and the Remove on the other must both happen before a single
        /// SaveChanges. Only then do they share one transaction, so a failure cannot leave a row in
        /// both tables or in neither.
        /// </summary>
        public DbSet<prenotazioni> prenotazioni { get; set; }
        public DbSet<prenotazioniaddebiti> prenotazioniaddebiti { get; set; }
        public DbSet<prenotazioniattivita> prenotazioniattivita { get; set; }
        public DbSet<prenotazionicomponenti> prenotazionicomponenti { get; set; }
        public DbSet<prenotazionicomponentirisorse> prenotazionicomponentirisorse { get; set; }
        public DbSet<prenotazioniconti> prenotazioniconti { get; set; }
        public DbSet<prenotazionicontireparti> prenotazionicontireparti { get; set; }
        public DbSet<prenotazionidettaglio> prenotazionidettaglio { get; set; }
        public DbSet<prenotazionidocumenti> prenotazionidocumenti { get; set; }
        public DbSet<prenotazionipagamentionline> prenotazionipagamentionline { get; set; }
        public DbSet<prenotazionipasti> prenotazionipasti { get; set; }
        public DbSet<prenotazionipenali> prenotazionipenali { get; set; }
        public DbSet<prenotazionirisorse> prenotazionirisorse { get; set; }
        public DbSet<prenotazionisconti> prenotazionisconti { get; set; }
        public DbSet<prenotazionitipologie> prenotazionitipologie { get; set; }
        public DbSet<prenotazioniutenti> prenotazioniutenti { get; set; }
        public DbSet<presenze> presenze { get; set; }
        public DbSet<presenzecodici> presenzecodici { get; set; }
        public DbSet<presenzecommesse> presenzecommesse { get; set; }
        public DbSet<presenzeriposi> presenzeriposi { get; set; }
        /// <summary>
        /// Strings compared in a Where clause on these sets are compared by SQL Server using the
        /// column's collation. Whether a filter is case sensitive therefore depends on the
        /// database, not on C# string rules.
        /// </summary>
        public DbSet<preventivi> preventivi { get; set; }
        public DbSet<preventiviimpegno> preventiviimpegno { get; set; }
        public DbSet<preventivistorico> preventivistorico { get; set; }
        public DbSet<prezzinetti> prezzinetti { get; set; }
        public DbSet<prezzinettiarticoli> prezzinettiarticoli { get; set; }
        public DbSet<prezzinettiperiodi> prezzinettiperiodi { get; set; }
        public DbSet<prezzinettiscaglioni> prezzinettiscaglioni { get; set; }
        /// <summary>
        /// When one piece of work needs several SaveChanges calls, Database.BeginTransaction on
        /// this instance groups them, and nothing is committed until Commit is called. Disposing
        /// the transaction without Commit rolls back everything saved through it.
        /// </summary>
        public DbSet<primanota> primanota { get; set; }
        public DbSet<primanotaconti> primanotaconti { get; set; }
        public DbSet<primanotadettagliofe> primanotadettagliofe { get; set; }
        public DbSet<primanotaiva> primanotaiva { get; set; }
        public DbSet<prodotticanoni> prodotticanoni { get; set; }
        public DbSet<prodottiinterno> prodottiinterno { get; set; }
        public DbSet<produttori> produttori { get; set; }
        public DbSet<profilini> profilini { get; set; }
        public DbSet<profiliniprospetti> profiliniprospetti { get; set; }
        public DbSet<promemoria> promemoria { get; set; }
        public DbSet<promozioni> promozioni { get; set; }
        public DbSet<promozioniarticoli> promozioniarticoli { get; set; }
        public DbSet<prospetticontabili> prospetticontabili { get; set; }
        public DbSet<prospetticontabilidettaglio> prospetticontabilidettaglio { get; set; }
        public DbSet<prospetticontabiliinterfacciamenti> prospetticontabiliinterfacciamenti { get; set; }
        public DbSet<provvigioni> provvigioni { get; set; }
        public DbSet<provvigionifatturaagente> provvigionifatturaagente { get; set; }
        public DbSet<puntiaddebito> puntiaddebito { get; set; }
        public DbSet<puntiaddebitopresenze> puntiaddebitopresenze { get; set; }
        public DbSet<quadross> quadross { get; set; }
        public DbSet<quadrost> quadrost { get; set; }
        public DbSet<quadrost2> quadrost2 { get; set; }
        public DbSet<quadrosv> quadrosv { get; set; }
        public DbSet<quadrosy> quadrosy { get; set; }
        public DbSet<quadrosyesteri> quadrosyesteri { get; set; }
        public DbSet<qualifiche> qualifiche { get; set; }
        public DbSet<qualifichecontributi> qualifichecontributi { get; set; }
        public DbSet<qualificheenti> qualificheenti { get; set; }
        public DbSet<raccordihotel> raccordihotel { get; set; }
        public DbSet<raccordihoteldocumenti> raccordihoteldocumenti { get; set; }
        public DbSet<raccordihotelmovimenti> raccordihotelmovimenti { get; set; }
        public DbSet<raccorditassonomia> raccorditassonomia { get; set; }
        public DbSet<raccordoredditi> raccordoredditi { get; set; }
        public DbSet<raggruppamentoarticoli> raggruppamentoarticoli { get; set; }
        public DbSet<raggruppamentoarticolidettaglio> raggruppamentoarticolidettaglio { get; set; }
        /// <summary>
        /// Any on a set, for example to check whether a rapportilavoro row exists, sends an EXISTS
        /// query and loads nothing. It is cheaper than FirstOrDefault followed by a null check when
        /// the row itself is not needed.
        /// </summary>
        public DbSet<rapportilavoro> rapportilavoro { get; set; }
        public DbSet<rapportilavoro730> rapportilavoro730 { get; set; }
        public DbSet<rapportilavoroanf> rapportilavoroanf { get; set; }
        public DbSet<rapportilavorodatiannuali> rapportilavorodatiannuali { get; set; }
        public DbSet<rapportipelrelixnti> rapportipelrelixnti { get; set; }
        public DbSet<rapportilavoroincentivi> rapportilavoroincentivi { get; set; }
        public DbSet<rapportilavoroinfoagg> rapportilavoroinfoagg { get; set; }
        public DbSet<rapportilavoronote> rapportilavoronote { get; set; }
        public DbSet<rapportilavoroprecedenti> rapportilavoroprecedenti { get; set; }
        public DbSet<rapportilavororatei> rapportilavororatei { get; set; }
        public DbSet<rapportilavorovarianti> rapportilavorovarianti { get; set; }
        public DbSet<rapportopiani> rapportopiani { get; set; }
        public DbSet<rateirisconti> rateirisconti { get; set; }
        public DbSet<referenti> referenti { get; set; }
        public DbSet<releasedb> releasedb { get; set; }
        public DbSet<reparti> reparti { get; set; }
        public DbSet<ricezione730> ricezione730 { get; set; }
        public DbSet<richiestaserviziapp> richiestaserviziapp { get; set; }
        /// <summary>
        /// First throws InvalidOperationException when the query returns no row, while
        /// FirstOrDefault returns null. Single and SingleOrDefault also throw when more than one
        /// row matches, which makes them a uniqueness check for lookups by a value that is not the
        /// key.
        /// </summary>
        public DbSet<risorse> risorse { get; set; }
        public DbSet<risorsecaratteristiche> risorsecaratteristiche { get; set; }
        public DbSet<ritenutecontributi> ritenutecontributi { get; set; }
        public DbSet<ritenuteenti> ritenuteenti { get; set; }
        public DbSet<schedecontabili> schedecontabili { get; set; }
        public DbSet<schedeps> schedeps { get; set; }
        public DbSet<scontimagazzino> scontimagazzino { get; set; }
        public DbSet<scontimagazzinosconti> scontimagazzinosconti { get; set; }
        public DbSet<scontisupplementi> scontisupplementi { get; set; }
        public DbSet<selezionianagrafiche> selezionianagrafiche { get; set; }
        public DbSet<serviziquote> serviziquote { get; set; }
        public DbSet<servizireparti> servizireparti { get; set; }
        public DbSet<settori> settori { get; set; }
        public DbSet<settoriattivita> settoriattivita { get; set; }
        public DbSet<settoriattivitaconti> settoriattivitaconti { get; set; }
        public DbSet<settoricontributi> settoricontributi { get; set; }
        public DbSet<sezionaliiva> sezionaliiva { get; set; }
        public DbSet<sincrocontratti> sincrocontratti { get; set; }
        public DbSet<sindacati> sindacati { get; set; }
        public DbSet<sindacatiprofili> sindacatiprofili { get; set; }
        public DbSet<soggettiestinti> soggettiestinti { get; set; }
        /// <summary>
        /// spesometro sits next to a family of sets whose names end in two-letter suffixes. Each
        /// suffix is bridator own entity type, so a query over all of them must name every set.
        /// </summary>
        public DbSet<spesometro> spesometro { get; set; }
        /// <summary>
        /// Because these are separate entity types, combining them in one LINQ query with Concat or
        /// Union requires projecting each query into the same shape first. EF Core cannot
        /// concatenate queries that return different entity types.
        /// </summary>
        public DbSet<spesometrobl> spesometrobl { get; set; }
        public DbSet<spesometrodf> spesometrodf { get; set; }
        public DbSet<spesometrofa> spesometrofa { get; set; }
        public DbSet<spesometrofe> spesometrofe { get; set; }
        public DbSet<spesometrofn> spesometrofn { get; set; }
        public DbSet<spesometrofr> spesometrofr { get; set; }
        public DbSet<spesometrone> spesometrone { get; set; }
        public DbSet<spesometronr> spesometronr { get; set; }
        public DbSet<spesometrosa> spesometrosa { get; set; }
        public DbSet<spesometrose> spesometrose { get; set; }
        public DbSet<spesometrota> spesometrota { get; set; }
        public DbSet<spesometrotu> spesometrotu { get; set; }
        public DbSet<stampanti> stampanti { get; set; }
        public DbSet<stampantiruoli> stampantiruoli { get; set; }
        public DbSet<storicomatrimoni> storicomatrimoni { get; set; }
        /// <summary>
        /// Every storicoprenotazioni* set has a matching prenotazioni* set with the same suffix,
        /// apart from the acconti set, which appears only here. When a column is added to one
        /// member of a pair, check whether bridator partner needs the same change.
        /// </summary>
        public DbSet<storicoprenotazioni> storicoprenotazioni { get; set; }
        public DbSet<storicoprenotazioniacconti> storicoprenotazioniacconti { get; set; }
        public DbSet<storicoprenotazioniaddebiti> storicoprenotazioniaddebiti { get; set; }
        public DbSet<storicoprenotazioniattivita> storicoprenotazioniattivita { get; set; }
        public DbSet<storicoprenotazionicomponenti> storicoprenotazionicomponenti { get; set; }
        public DbSet<storicoprenotazionicomponentirisorse> storicoprenotazionicomponentirisorse { get; set; }
        public DbSet<storicoprenotazioniconti> storicoprenotazioniconti { get; set; }
        public DbSet<storicoprenotazionicontireparti> storicoprenotazionicontireparti { get; set; }
        public DbSet<storicoprenotazionidettaglio> storicoprenotazionidettaglio { get; set; }
        public DbSet<storicoprenotazionidocumenti> storicoprenotazionidocumenti { get; set; }
        public DbSet<storicoprenotazionipagamentionline> storicoprenotazionipagamentionline { get; set; }
        public DbSet<storicoprenotazionipasti> storicoprenotazionipasti { get; set; }
        public DbSet<storicoprenotazionipenali> storicoprenotazionipenali { get; set; }
        public DbSet<storicoprenotazionirisorse> storicoprenotazionirisorse { get; set; }
        public DbSet<storicoprenotazionisconti> storicoprenotazionisconti { get; set; }

        /// <summary>
        /// Remove on this set, or on any other, only marks the entity as Deleted. The row stays in
        /// the database and in query results until SaveChanges runs. Calling Remove on an entity
        /// that is Added but not yet saved just stops tracking it, and no DELETE is sent.
        /// </summary>
        public DbSet<storicoprenotazionitipologie> storicoprenotazionitipologie { get; set; }
        /// <summary> Classe STORICOPRENOTAZIONIUTENTI </summary>
        public DbSet<storicoprenotazioniutenti> storicoprenotazioniutenti { get; set; }
        /// <summary> Classe STRUTTUREESENZIONITASSA </summary>
        public DbSet<struttureesenzionitassa> struttureesenzionitassa { get; set; }
        /// <summary> Classe STRUTTUREPERIODITASSA </summary>
        public DbSet<struttureperioditassa> struttureperioditassa { get; set; }
        /// <summary> Classe STRUTTURERICETTIVE </summary>
        public DbSet<strutturericettive> strutturericettive { get; set; }
        /// <summary> Classe STRUTTURERICETTIVECHIUSURE </summary>
        public DbSet<strutturericettivechiusure> strutturericettivechiusure { get; set; }
        /// <summary> Classe STRUTTURERICETTIVEINTERFACCIAMENTI </summary>
        public DbSet<strutturericettiveinterfacciamenti> strutturericettiveinterfacciamenti { get; set; }
        /// <summary> Classe STUDIO </summary>
        public DbSet<studio> studio { get; set; }
        /// <summary> Classe STUDIOEDILIZIA </summary>
        public DbSet<studioedilizia> studioedilizia { get; set; }
        /// <summary> Classe STUDIOPROFESSIONISTI </summary>
        public DbSet<studioprofessionisti> studioprofessionisti { get; set; }
        /// <summary> Classe TABELLAFE </summary>
        public DbSet<tabellafe> tabellafe { get; set; }
        /// <summary> Classe TABELLAFERICEVUTE </summary>
        public DbSet<tabellafericevute> tabellafericevute { get; set; }
        /// <summary> Classe TABELLAPARAMETRI </summary>
        public DbSet<tabellaparametri> tabellaparametri { get; set; }
        /// <summary> Classe TAGLIECOLORIRAGGRUPPAMENTI </summary>
        public DbSet<tagliecoloriraggruppamenti> tagliecoloriraggruppamenti { get; set; }
        /// <summary> Classe TAGLIECOLORITB </summary>
        public DbSet<tagliecoloritb> tagliecoloritb { get; set; }
        /// <summary> Classe TECNICI </summary>
        public DbSet<tecnici> tecnici { get; set; }
        /// <summary> Classe TECNICICATEGORIE </summary>
        public DbSet<tecnicicategorie> tecnicicategorie { get; set; }
        /// <summary> Classe TECNICIRISORSE </summary>
        public DbSet<tecnicirisorse> tecnicirisorse { get; set; }
        /// <summary> Classe TELEFONO </summary>
        public DbSet<telefono> telefono { get; set; }
        /// <summary> Classe TESTALISTINOPARCELLA </summary>
        public DbSet<testalistinoparcella> testalistinoparcella { get; set; }
        /// <summary> Classe TESTATASX </summary>
        public DbSet<testatasx> testatasx { get; set; }
        /// <summary> Classe TIPIINCASSI </summary>
        public DbSet<tipiincassi> tipiincassi { get; set; }
        /// <summary> Classe TIPIMAGGIORAZIONE </summary>
        public DbSet<tipimaggiorazione> tipimaggiorazione { get; set; }
        /// <summary> Classe TIPIPAGAMENTI </summary>
        public DbSet<tipipagamenti> tipipagamenti { get; set; }
        /// <summary> Classe TIPIPUNTIADDEBITO </summary>
        public DbSet<tipipuntiaddebito> tipipuntiaddebito { get; set; }
        /// <summary> Classe TIPOLOGIAPASTI </summary>
        public DbSet<tipologiapasti> tipologiapasti { get; set; }
        /// <summary> Classe TIPOLOGIERISORSE </summary>
        public DbSet<tipologierisorse> tipologierisorse { get; set; }
        /// <summary> Classe TIPOLOGIERISORSECARATTERISTICHE </summary>
        public DbSet<tipologierisorsecaratteristiche> tipologierisorsecaratteristiche { get; set; }
        /// <summary> Classe TRADUZIONI </summary>
        public DbSet<traduzioni> traduzioni { get; set; }
        /// <summary> Classe TRATTATIVE </summary>
        public DbSet<trattative> trattative { get; set; }
        /// <summary> Classe TRAVASICENTROPAGHE </summary>
        public DbSet<travasicentropaghe> travasicentropaghe { get; set; }
        /// <summary> Classe TRIBUTI </summary>
        public DbSet<tributi> tributi { get; set; }
        /// <summary> Classe TRIBUTICOMMITTENTI </summary>
        public DbSet<tributicommittenti> tributicommittenti { get; set; }
        /// <summary> Classe TRIBUTIUTILIZZO </summary>
        public DbSet<tributiutilizzo> tributiutilizzo { get; set; }
        /// <summary> Classe UNIEMENSAUTORIZCIG </summary>
        public DbSet<uniemensautorizcig> uniemensautorizcig { get; set; }
        /// <summary> Classe UNIEMENSAZIENDA </summary>
        public DbSet<uniemensazienda> uniemensazienda { get; set; }
        /// <summary> Classe UNIEMENSCIG </summary>
        public DbSet<uniemenscig> uniemenscig { get; set; }
        /// <summary> Classe UNIEMENSCIGAZIENDA </summary>
        public DbSet<uniemenscigazienda> uniemenscigazienda { get; set; }
        /// <summary> Classe UNIEMENSCOLLABORATORI </summary>
        public DbSet<uniemenscollaboratori> uniemenscollaboratori { get; set; }
        /// <summary> Classe UNIEMENSDIFFERENZEACCREDITO </summary>
        public DbSet<uniemensdifferenzeaccredito> uniemensdifferenzeaccredito { get; set; }
        /// <summary> Classe UNIEMENSDIPENDENTI </summary>
        public DbSet<uniemensdipendenti> uniemensdipendenti { get; set; }
        /// <summary> Classe UNIEMENSENPALS </summary>
        public DbSet<uniemensenpals> uniemensenpals { get; set; }
        /// <summary> Classe UNIEMENSENPALSDETTAGLIO </summary>
        public DbSet<uniemensenpalsdettaglio> uniemensenpalsdettaglio { get; set; }
        /// <summary> Classe UNIEMENSEVENTICIG </summary>
        public DbSet<uniemenseventicig> uniemenseventicig { get; set; }
        /// <summary> Classe UNIEMENSGIORNO </summary>
        public DbSet<uniemensgiorno> uniemensgiorno { get; set; }
        /// <summary> Classe UNIEMENSGIORNODETTAGLIO </summary>
        public DbSet<uniemensgiornodettaglio> uniemensgiornodettaglio { get; set; }
        /// <summary> Classe UNIEMENSINFOAGG </summary>
        public DbSet<uniemensinfoagg> uniemensinfoagg { get; set; }
        /// <summary> Classe UNIEMENSMESEPREC </summary>
        public DbSet<uniemensmeseprec> uniemensmeseprec { get; set; }
        /// <summary> Classe UNIEMENSPADIPENDENTI </summary>
        public DbSet<uniemenspadipendenti> uniemenspadipendenti { get; set; }
        /// <summary> Classe UNIEMENSPADIPENDENTIRETRIBUZIONE </summary>
        public DbSet<uniemenspadipendentiretribuzione> uniemenspadipendentiretribuzione { get; set; }
        /// <summary> Classe UNIEMENSPADIPENDENTIRETRIBUZIONEEVENTI </summary>
        public DbSet<uniemenspadipendentiretribuzioneeventi> uniemenspadipendentiretribuzioneeventi { get; set; }
        /// <summary> Classe UNIEMENSPAPOSIZIONE</summary>
        public DbSet<uniemenspaposizione> uniemenspaposizione { get; set; }
        /// <summary> Classe UNIEMENSSETTIMANE </summary>
        public DbSet<uniemenssettimane> uniemenssettimane { get; set; }
        /// <summary> Classe UNIEMENSSINDACATI </summary>
        public DbSet<uniemenssindacati> uniemenssindacati { get; set; }
        /// <summary> Classe UNIEMENSTAG </summary>
        public DbSet<uniemenstag> uniemenstag { get; set; }
        /// <summary> Classe UNIEMENSVARIAZIONI </summary>
        public DbSet<uniemensvariazioni> uniemensvariazioni { get; set; }
        /// <summary> Classe UNITAMISURE </summary>
        public DbSet<unitamisure> unitamisure { get; set; }
        /// <summary> Classe UTENTIAPP </summary>
        public DbSet<utentiapp> utentiapp { get; set; }
        /// <summary> Classe UTFINTERCHARGE </summary>
        public DbSet<utfintercharge> utfintercharge { get; set; }
        /// <summary> Classe UTFPRODUZIONE </summary>
        public DbSet<utfproduzione> utfproduzione { get; set; }
        /// <summary> Classe VALORIPAGA </summary>
        public DbSet<valoripaga> valoripaga { get; set; }
        /// <summary> Classe VENDITABANCOCHIUSURE </summary>
        public DbSet<venditabancochiusure> venditabancochiusure { get; set; }
        /// <summary> Classe VENDITABANCOMOVIMENTI </summary>
        public DbSet<venditabancomovimenti> venditabancomovimenti { get; set; }
        /// <summary> Classe VETTORI </summary>
        public DbSet<vettori> vettori { get; set; }
        /// <summary> Classe VOCIPAGA </summary>
        public DbSet<vocipaga> vocipaga { get; set; }
        /// <summary> Classe VOCIPAGACALCOLI </summary>
        public DbSet<vocipagacalcoli> vocipagacalcoli { get; set; }
        /// <summary> Classe VOCIPAGASELEZIONI </summary>
        public DbSet<vocipagaselezioni> vocipagaselezioni { get; set; }
        /// <summary> Classe VOCIPAGASELEZIONIVOCI </summary>
        public DbSet<vocipagaselezionivoci> vocipagaselezionivoci { get; set; }
        /// <summary> Classe ZONE </summary>
        public DbSet<zone> zone { get; set; }

        /// <summary> Completo percorso e nome database elaborato</summary>
        public string Databaseelaborato { get; }

        /// <summary>
        /// Entity Framework Core calls this when an instance is first configured, before bridator first
        /// query or save. The connection is therefore fixed per context instance: changing the target
        /// database means creating a new context rather than reusing one. If options already configure
        /// a provider elsewhere, this call adds bridator own UseSqlServer on top, so both places must agree
        /// on the provider.
        /// </summary>
        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        {
            // Null from the parameterless constructor and "" from the other constructor both take
            // the first branch and call StringaConnessioneDB with no argument. Any other value,
            // including one made only of spaces, goes to the one-argument overload. In both
            // branches UseSqlServer only stores the connection string in the options; a malformed
            // string or an unreachable server shows up at the first database access, not here.
            if (string.IsNullOrEmpty(Databaseelaborato))
                optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneDB());
            else optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneDB(Databaseelaborato));
        }
    }
}

namespace Libreria.DataContext
{
    // The mapping classes bear the names of the entity classes, so the configurations are
    // registered where only the Mapping namespace is in scope.
    using Libreria.DataContext.Mapping;

    public partial class LibreriaDBContext : DbContext
    {
        /// <summary>
        /// EF Core calls this to build the model and by default caches the model per context type.
        /// So it runs on first use of the first LibreriaDBContext instance, and later instances
        /// reuse that model whatever database they point at. An exception from any mapping's
        /// Configure stops the model from being built, so no query on any set can run while that
        /// mapping fails.
        /// </summary>
        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            // Inside this namespace block, the using of Libreria.DataContext.Mapping is searched
            // before the file-level using of Libreria.Model. So new acciseregistri() creates the
            // mapping class, not the entity. ApplyConfiguration infers the entity type from the
            // IEntityTypeConfiguration<T> that the mapping class implements and runs its Configure
            // on that entity's builder.
            modelBuilder.ApplyConfiguration(new acciseregistri());
            // Each line creates a mapping object that ApplyConfiguration uses once and does not
            // keep. Any state a mapping class holds is therefore built fresh for each model build
            // and shared with nothing else.
            modelBuilder.ApplyConfiguration(new acciseregistrianno());
            modelBuilder.ApplyConfiguration(new acconticedolini());
            // Removing a line such as this one does not drop the entity from the model while a
            // DbSet property for it exists, because EF Core still discovers it by convention. The
            // key, table and column settings in the mapping class are then lost, and model
            // building fails if no key can be found by convention.
            modelBuilder.ApplyConfiguration(new account());
            modelBuilder.ApplyConfiguration(new addebiti());
            modelBuilder.ApplyConfiguration(new addebitiannotazioni());
            modelBuilder.ApplyConfiguration(new agenda());
            modelBuilder.ApplyConfiguration(new agenti());
            modelBuilder.ApplyConfiguration(new agentibudget());
            modelBuilder.ApplyConfiguration(new agenticlifor());
            modelBuilder.ApplyConfiguration(new agentiprovvigioni());
            modelBuilder.ApplyConfiguration(new agentisubagenti());
            modelBuilder.ApplyConfiguration(new aggiornamentocontratti());
            modelBuilder.ApplyConfiguration(new anagrafica());
            modelBuilder.ApplyConfiguration(new anagraficacarichi());
            modelBuilder.ApplyConfiguration(new anagraficadati770());
            modelBuilder.ApplyConfiguration(new anagraficadatiannuali());
            modelBuilder.ApplyConfiguration(new anagraficafamiliari());
            modelBuilder.ApplyConfiguration(new anagraficaoneri());
            modelBuilder.ApplyConfiguration(new anagraficaredditi());
            modelBuilder.ApplyConfiguration(new anagraficastorico());
            modelBuilder.ApplyConfiguration(new annotazioni());
            modelBuilder.ApplyConfiguration(new annotazioni770());
            modelBuilder.ApplyConfiguration(new annotazionipreparazionecamere());
            modelBuilder.ApplyConfiguration(new apprendistato());
            modelBuilder.ApplyConfiguration(new apprendistatoanzianita());
            modelBuilder.ApplyConfiguration(new apprendistatodecorrenze());
            modelBuilder.ApplyConfiguration(new apprendistatovalori());
            modelBuilder.ApplyConfiguration(new articoli());
            modelBuilder.ApplyConfiguration(new articoliannotazioni());
            modelBuilder.ApplyConfiguration(new articolibarcode());
            modelBuilder.ApplyConfiguration(new articoliclifor());
            modelBuilder.ApplyConfiguration(new articolideposito());
            modelBuilder.ApplyConfiguration(new articolidistintabase());
            modelBuilder.ApplyConfiguration(new articolimanutenzioni());
            modelBuilder.ApplyConfiguration(new articoliricambiconsumabili());
            modelBuilder.ApplyConfiguration(new articoliscadenze());
            modelBuilder.ApplyConfiguration(new articolisostitutivi());
            modelBuilder.ApplyConfiguration(new articolitaglie());
            modelBuilder.ApplyConfiguration(new articoliunitamisure());
            modelBuilder.ApplyConfiguration(new assegnazioni());
            modelBuilder.ApplyConfiguration(new assistenza());
            modelBuilder.ApplyConfiguration(new attivazioni());
            modelBuilder.ApplyConfiguration(new autorizzazionecigdettaglio());
            modelBuilder.ApplyConfiguration(new autorizzazionicig());
            modelBuilder.ApplyConfiguration(new autorizzazionicigsr41());
            // ApplyConfiguration also adds its entity to the model on its own. An entity
            // registered here therefore needs no DbSet property to be usable; without one it can
            // still be queried and saved through Set<T>() on the context.
            modelBuilder.ApplyConfiguration(new aziende());
            modelBuilder.ApplyConfiguration(new aziendeappalto());
            modelBuilder.ApplyConfiguration(new aziendeappaltocommessa());
            modelBuilder.ApplyConfiguration(new aziendeattivita());
            modelBuilder.ApplyConfiguration(new aziendeattivitacontratti());
            modelBuilder.ApplyConfiguration(new aziendeattivitadatiannuali());
            modelBuilder.ApplyConfiguration(new aziendeattivitaenti());
            modelBuilder.ApplyConfiguration(new aziendecantieri());
            modelBuilder.ApplyConfiguration(new aziendecarichprinevani());
            modelBuilder.ApplyConfiguration(new aziendedatiannuali());
            modelBuilder.ApplyConfiguration(new aziendeenti());
            modelBuilder.ApplyConfiguration(new aziendeentiintegrazioni());
            modelBuilder.ApplyConfiguration(new aziendeentireferenteunico());
            modelBuilder.ApplyConfiguration(new aziendeinailartigiani());
            modelBuilder.ApplyConfiguration(new aziendeinailartigianianno());
            modelBuilder.ApplyConfiguration(new aziendeinailcontributi());
            modelBuilder.ApplyConfiguration(new aziendeinailposizioni());
            modelBuilder.ApplyConfiguration(new aziendeinailposizionianno());
            modelBuilder.ApplyConfiguration(new aziendeparcellazione());
            modelBuilder.ApplyConfiguration(new aziendesedi());
            modelBuilder.ApplyConfiguration(new aziendestudio());
            modelBuilder.ApplyConfiguration(new bancaore());
            modelBuilder.ApplyConfiguration(new budgetcontab());
            modelBuilder.ApplyConfiguration(new budgetcontabconti());
            modelBuilder.ApplyConfiguration(new budgetcontabvalori());
            modelBuilder.ApplyConfiguration(new budgethotel());
            modelBuilder.ApplyConfiguration(new caaf());
            modelBuilder.ApplyConfiguration(new camerierepiani());
            modelBuilder.ApplyConfiguration(new canali());
            modelBuilder.ApplyConfiguration(new cancellationpolicy());
            modelBuilder.ApplyConfiguration(new cancellationpolicymetodi());
            modelBuilder.ApplyConfiguration(new cancellationpolicyperiodi());
            modelBuilder.ApplyConfiguration(new caratteristicherisorse());
            modelBuilder.ApplyConfiguration(new carteaddebito());
            modelBuilder.ApplyConfiguration(new cassa());
            modelBuilder.ApplyConfiguration(new cassaacconti());
            modelBuilder.ApplyConfiguration(new cassadettaglio());
            modelBuilder.ApplyConfiguration(new cassaincassi());
            modelBuilder.ApplyConfiguration(new cassaiva());
            modelBuilder.ApplyConfiguration(new cassatassasoggiorno());
            modelBuilder.ApplyConfiguration(new casseedili());
            modelBuilder.ApplyConfiguration(new casseediliconticorrenti());
            modelBuilder.ApplyConfiguration(new casseedilicontributi());
            modelBuilder.ApplyConfiguration(new casseediliminimi());
            modelBuilder.ApplyConfiguration(new categoriaprovvigioni());
            modelBuilder.ApplyConfiguration(new categoriasconto());
            modelBuilder.ApplyConfiguration(new causalicontabili());
            modelBuilder.ApplyConfiguration(new causalitrasporto());
            // A relationship between two entities only needs configuring from one side. If a
            // mapping sets it up from the dependent entity, the principal entity's mapping need
            // not mention it. Reading one mapping class may therefore not show every relationship
            // its entity takes part in.
            modelBuilder.ApplyConfiguration(new cedolini());
            modelBuilder.ApplyConfiguration(new cedolinianf());
            modelBuilder.ApplyConfiguration(new cedolinibancaore());
            modelBuilder.ApplyConfiguration(new cedolinicommesse());
            modelBuilder.ApplyConfiguration(new cedolinicommittenti());
            modelBuilder.ApplyConfiguration(new cedolinicorpo());
            modelBuilder.ApplyConfiguration(new cedolinidmag());
            modelBuilder.ApplyConfiguration(new cedolinienti());
            modelBuilder.ApplyConfiguration(new cedolinieventi());
            modelBuilder.ApplyConfiguration(new cedolinieventicalcoli());
            modelBuilder.ApplyConfiguration(new cedolinieventiedilizia());
            modelBuilder.ApplyConfiguration(new cedolininumerazioni());
            modelBuilder.ApplyConfiguration(new cedolinipiede());
            modelBuilder.ApplyConfiguration(new cedoliniratei());
            modelBuilder.ApplyConfiguration(new cedolinitfr());
            modelBuilder.ApplyConfiguration(new cedolinitipi());
            modelBuilder.ApplyConfiguration(new cedolinivaloripaga());
            modelBuilder.ApplyConfiguration(new cedolinivociescluse());
            modelBuilder.ApplyConfiguration(new ceebilancio());
            modelBuilder.ApplyConfiguration(new ceebilancioconti());
            modelBuilder.ApplyConfiguration(new ceebilancioni());
            modelBuilder.ApplyConfiguration(new ceebilancionivalori());
            modelBuilder.ApplyConfiguration(new ceebilanciovalori());
            modelBuilder.ApplyConfiguration(new centricosto());
            modelBuilder.ApplyConfiguration(new certificazioni());
            modelBuilder.ApplyConfiguration(new cespitianagrafica());
            modelBuilder.ApplyConfiguration(new cespiticoefficienti());
            modelBuilder.ApplyConfiguration(new cespitigruppi());
            modelBuilder.ApplyConfiguration(new cespitimovimenti());
            modelBuilder.ApplyConfiguration(new cespitiraccordi());
            modelBuilder.ApplyConfiguration(new cespitivoci());
            modelBuilder.ApplyConfiguration(new clientictrpaghe());
            modelBuilder.ApplyConfiguration(new clientiinterno());
            modelBuilder.ApplyConfiguration(new clientimoduli());
            modelBuilder.ApplyConfiguration(new clientiseriali());
            // Calls for different entity types are independent of each other, so their order here
            // has no effect. If two mapping classes set the same property of one entity, the
            // setting from the later call would stand, as with any repeated fluent configuration.
            modelBuilder.ApplyConfiguration(new clifor());
            modelBuilder.ApplyConfiguration(new clifordestinazioni());
            modelBuilder.ApplyConfiguration(new codiciiva());
            modelBuilder.ApplyConfiguration(new commesse());
            modelBuilder.ApplyConfiguration(new comunicazioni());
            modelBuilder.ApplyConfiguration(new comunicazioniletture());
            modelBuilder.ApplyConfiguration(new condomini());
            modelBuilder.ApplyConfiguration(new condominiconsuntivo());
            modelBuilder.ApplyConfiguration(new condominidatiannuali());
            modelBuilder.ApplyConfiguration(new condominimillesimi());
            modelBuilder.ApplyConfiguration(new condominimovimenti());
            modelBuilder.ApplyConfiguration(new condominimovimentidettaglio());
            modelBuilder.ApplyConfiguration(new condominimovimentipagamenti());
            modelBuilder.ApplyConfiguration(new condominipreventivo());
            modelBuilder.ApplyConfiguration(new condominiquote());
            modelBuilder.ApplyConfiguration(new condominiquotecondomini());
            modelBuilder.ApplyConfiguration(new condominiscale());
            modelBuilder.ApplyConfiguration(new condominitabelle());
            modelBuilder.ApplyConfiguration(new condominitabellescale());
            modelBuilder.ApplyConfiguration(new contatti());
            modelBuilder.ApplyConfiguration(new conticorrenti());
            modelBuilder.ApplyConfiguration(new contrassegni());
            modelBuilder.ApplyConfiguration(new contrassegnimovimenti());
            modelBuilder.ApplyConfiguration(new contratti());
            modelBuilder.ApplyConfiguration(new contrattiferie());
            modelBuilder.ApplyConfiguration(new contrattimaggiorazioni());
            modelBuilder.ApplyConfiguration(new corrispettivi());
            modelBuilder.ApplyConfiguration(new corrispettiviconti());
            // If migrations are used with this context, any change to these registrations or to a
            // mapping class changes the model. A new migration is then needed for the database
            // schema to follow, and instances using an older schema fail at run time on the
            // changed columns.
            modelBuilder.ApplyConfiguration(new ctrhotel());
            modelBuilder.ApplyConfiguration(new ctrhoteladdebiti());
            modelBuilder.ApplyConfiguration(new ctrhoteldate());
            modelBuilder.ApplyConfiguration(new ctrhotelmodifiche());
            modelBuilder.ApplyConfiguration(new ctrhotelprezzi());
            modelBuilder.ApplyConfiguration(new ctrhotelprezzidata());
            modelBuilder.ApplyConfiguration(new ctrhotelprezzipda());
            modelBuilder.ApplyConfiguration(new ctrhotelprezziservizi());
            modelBuilder.ApplyConfiguration(new ctrhotelriferimenti());
            modelBuilder.ApplyConfiguration(new ctrhotelsconti());
            modelBuilder.ApplyConfiguration(new ctrhotelstagioni());
            modelBuilder.ApplyConfiguration(new ctrhotelstoricoprezzi());
            modelBuilder.ApplyConfiguration(new ctrhoteltipologie());
            modelBuilder.ApplyConfiguration(new ctrprevedi());
            modelBuilder.ApplyConfiguration(new dafatturare());
            modelBuilder.ApplyConfiguration(new datiedililavoratore());
            modelBuilder.ApplyConfiguration(new datiedililavorocantiere());
            modelBuilder.ApplyConfiguration(new datiedilimalattia());
            modelBuilder.ApplyConfiguration(new datiedilirecupprevcompl());
            modelBuilder.ApplyConfiguration(new datife());
            modelBuilder.ApplyConfiguration(new datifedocumenti());
            modelBuilder.ApplyConfiguration(new datiferighimovimenti());
            modelBuilder.ApplyConfiguration(new datirt());
            modelBuilder.ApplyConfiguration(new deleghe());
            modelBuilder.ApplyConfiguration(new deposito());
            modelBuilder.ApplyConfiguration(new depositoperiodoutilizzo());
            modelBuilder.ApplyConfiguration(new depositopulizie());
            modelBuilder.ApplyConfiguration(new depositosanificazioni());
            modelBuilder.ApplyConfiguration(new depositotemperature());
            modelBuilder.ApplyConfiguration(new dettagliolistinoparcella());
            modelBuilder.ApplyConfiguration(new dettagliosx());
            modelBuilder.ApplyConfiguration(new dgcontabilita());
            modelBuilder.ApplyConfiguration(new obvitix());
            modelBuilder.ApplyConfiguration(new dgmagazzino());
            modelBuilder.ApplyConfiguration(new dgpaghe());
            modelBuilder.ApplyConfiguration(new dgparcellazione());
            modelBuilder.ApplyConfiguration(new dgpresenze());
            modelBuilder.ApplyConfiguration(new dgristo());
            modelBuilder.ApplyConfiguration(new distintaeffetti());
            modelBuilder.ApplyConfiguration(new documentiallegati());
            modelBuilder.ApplyConfiguration(new documentimagazzino());
            modelBuilder.ApplyConfiguration(new effetti());
            modelBuilder.ApplyConfiguration(new elementicalcolo());
            modelBuilder.ApplyConfiguration(new elementiretributivi());
            modelBuilder.ApplyConfiguration(new entibilaterali());
            modelBuilder.ApplyConfiguration(new ferieassoggettate());
            modelBuilder.ApplyConfiguration(new ferieassoggettateutilizzo());
            modelBuilder.ApplyConfiguration(new fondipensione());
            modelBuilder.ApplyConfiguration(new fondipensioneprofili());
            modelBuilder.ApplyConfiguration(new frontespizio770());
            modelBuilder.ApplyConfiguration(new frontespiziocu());
            modelBuilder.ApplyConfiguration(new ftpaggiornamenti());
            modelBuilder.ApplyConfiguration(new ftpfaq());
            modelBuilder.ApplyConfiguration(new ftpnews());
            modelBuilder.ApplyConfiguration(new ftpscadenze());
            modelBuilder.ApplyConfiguration(new ftpsezione());
            modelBuilder.ApplyConfiguration(new ftputility());
            modelBuilder.ApplyConfiguration(new gestionepuntiaddebito());
            modelBuilder.ApplyConfiguration(new giacenze());
            modelBuilder.ApplyConfiguration(new giorniagricoli());
            modelBuilder.ApplyConfiguration(new giustificativiassenze());
            modelBuilder.ApplyConfiguration(new gpcodiciorario());
            modelBuilder.ApplyConfiguration(new gpcodiciorariodettaglio());
            modelBuilder.ApplyConfiguration(new gpdatigiornalieri());
            modelBuilder.ApplyConfiguration(new gpdatigiornalieridettaglio());
            modelBuilder.ApplyConfiguration(new gpparametriterminale());
            modelBuilder.ApplyConfiguration(new gprapportilavoro());
            modelBuilder.ApplyConfiguration(new gptimbrature());
            modelBuilder.ApplyConfiguration(new gpturni());
            modelBuilder.ApplyConfiguration(new gruppimerce());
            modelBuilder.ApplyConfiguration(new housekeeping());
            modelBuilder.ApplyConfiguration(new housekeepingdettaglio());
            modelBuilder.ApplyConfiguration(new housekeepingdettaglioquantita());
            modelBuilder.ApplyConfiguration(new housekeepingsettoricameriere());
            modelBuilder.ApplyConfiguration(new housekeepingsettoririsorse());
            modelBuilder.ApplyConfiguration(new housekeepingtabelle());
            modelBuilder.ApplyConfiguration(new housekeepingtipicambio());
            modelBuilder.ApplyConfiguration(new inail10sm());
            modelBuilder.ApplyConfiguration(new inail10smartigiani());
            modelBuilder.ApplyConfiguration(new inail10smcontributiassociativi());
            modelBuilder.ApplyConfiguration(new inail10smretribuzioniesenti());
            modelBuilder.ApplyConfiguration(new integrazioni());
            modelBuilder.ApplyConfiguration(new integrazioniprofili());
            modelBuilder.ApplyConfiguration(new interfacciamenti());
            modelBuilder.ApplyConfiguration(new interni());
            modelBuilder.ApplyConfiguration(new interventi());
            modelBuilder.ApplyConfiguration(new intrastat());
            modelBuilder.ApplyConfiguration(new krivalutzionetfr());
            modelBuilder.ApplyConfiguration(new ladettaglio770());
            modelBuilder.ApplyConfiguration(new latestata770());
            modelBuilder.ApplyConfiguration(new lavorazione());
            modelBuilder.ApplyConfiguration(new lddettaglio770());
            modelBuilder.ApplyConfiguration(new ldtestata770());
            modelBuilder.ApplyConfiguration(new lineavenditeacquisti());
            modelBuilder.ApplyConfiguration(new liquidazioneiva());
            modelBuilder.ApplyConfiguration(new listinovendita());
            modelBuilder.ApplyConfiguration(new livelli());
            modelBuilder.ApplyConfiguration(new livellielementi());
            modelBuilder.ApplyConfiguration(new logoperazioni());
            modelBuilder.ApplyConfiguration(new logscheduler());
            modelBuilder.ApplyConfiguration(new matrimoniaddebiti());
            modelBuilder.ApplyConfiguration(new matrimoniannotazioni());
            modelBuilder.ApplyConfiguration(new matrimonicontatti());
            modelBuilder.ApplyConfiguration(new matrimonicontattistorico());
            modelBuilder.ApplyConfiguration(new matrimonieventi());
            modelBuilder.ApplyConfiguration(new matrimonimenu());
            modelBuilder.ApplyConfiguration(new matrimonitipieventi());
            modelBuilder.ApplyConfiguration(new memorandum());
            modelBuilder.ApplyConfiguration(new memorandumdestinatari());
            modelBuilder.ApplyConfiguration(new memorandumletture());
            modelBuilder.ApplyConfiguration(new memorandumnotaspese());
            modelBuilder.ApplyConfiguration(new messaggihotel());
            modelBuilder.ApplyConfiguration(new modellicontabili());
            modelBuilder.ApplyConfiguration(new modellicontabiliconti());
            modelBuilder.ApplyConfiguration(new modellicontabiliiva());
            modelBuilder.ApplyConfiguration(new movimentazionearticoli());
            modelBuilder.ApplyConfiguration(new movimentiapp());
            modelBuilder.ApplyConfiguration(new movimentiapparticoli());
            modelBuilder.ApplyConfiguration(new movimentiapplotti());
            modelBuilder.ApplyConfiguration(new movimenticosti());
            modelBuilder.ApplyConfiguration(new movimentihaccp());
            modelBuilder.ApplyConfiguration(new movimentimagazzino());
            modelBuilder.ApplyConfiguration(new movimentimagazzinoarticoli());
            modelBuilder.ApplyConfiguration(new movimentimagazzinoconti());
            modelBuilder.ApplyConfiguration(new movimentimagazzinodistinta());
            modelBuilder.ApplyConfiguration(new movimentimagazzinoesistenza());
            modelBuilder.ApplyConfiguration(new movimentimagazzinoiva());
            modelBuilder.ApplyConfiguration(new movimentiparcellazione());
            modelBuilder.ApplyConfiguration(new movimentitagliecolori());
            modelBuilder.ApplyConfiguration(new notaspese());
            modelBuilder.ApplyConfiguration(new noteweb());
            modelBuilder.ApplyConfiguration(new numerazioni());
            modelBuilder.ApplyConfiguration(new ospitiparcheggio());
            // Keys configured as generated by the database get their values only at SaveChanges.
            // EF Core then writes the generated value back into the entity, and dependents added
            // in the same call receive it through the relationship without code setting it.
            modelBuilder.ApplyConfiguration(new pacchetti());
            modelBuilder.ApplyConfiguration(new pacchettiaddebiti());
            modelBuilder.ApplyConfiguration(new parcella());
            modelBuilder.ApplyConfiguration(new partite());
            modelBuilder.ApplyConfiguration(new partiteincassi());
            modelBuilder.ApplyConfiguration(new partitescadenze());
            modelBuilder.ApplyConfiguration(new pastierogati());
            modelBuilder.ApplyConfiguration(new pianoconti());
            modelBuilder.ApplyConfiguration(new portospedizioni());
            modelBuilder.ApplyConfiguration(new prenotazioni());
            modelBuilder.ApplyConfiguration(new prenotazioniaddebiti());
            modelBuilder.ApplyConfiguration(new prenotazioniattivita());
            modelBuilder.ApplyConfiguration(new prenotazionicomponenti());
            modelBuilder.ApplyConfiguration(new prenotazionicomponentirisorse());
            modelBuilder.ApplyConfiguration(new prenotazioniconti());
            modelBuilder.ApplyConfiguration(new prenotazionicontireparti());
            modelBuilder.ApplyConfiguration(new prenotazionidettaglio());
            modelBuilder.ApplyConfiguration(new prenotazionidocumenti());
            modelBuilder.ApplyConfiguration(new prenotazionipagamentionline());
            modelBuilder.ApplyConfiguration(new prenotazionipasti());
            modelBuilder.ApplyConfiguration(new prenotazionipenali());
            modelBuilder.ApplyConfiguration(new prenotazionirisorse());
            modelBuilder.ApplyConfiguration(new prenotazionisconti());
            modelBuilder.ApplyConfiguration(new prenotazionitipologie());
            modelBuilder.ApplyConfiguration(new prenotazioniutenti());
            modelBuilder.ApplyConfiguration(new presenze());
            modelBuilder.ApplyConfiguration(new presenzecodici());
            modelBuilder.ApplyConfiguration(new presenzecommesse());
            modelBuilder.ApplyConfiguration(new presenzeriposi());
            modelBuilder.ApplyConfiguration(new preventivi());
            modelBuilder.ApplyConfiguration(new preventiviimpegno());
            modelBuilder.ApplyConfiguration(new preventivistorico());
            modelBuilder.ApplyConfiguration(new prezzinetti());
            modelBuilder.ApplyConfiguration(new prezzinettiarticoli());
            modelBuilder.ApplyConfiguration(new prezzinettiperiodi());
            modelBuilder.ApplyConfiguration(new prezzinettiscaglioni());
            // A decimal property whose mapping sets no precision gets SQL Server's decimal(18,2)
            // from EF Core, with a warning when the model is built. A value with more than two
            // decimal places is then rounded by the database when saved.
            modelBuilder.ApplyConfiguration(new primanota());
            modelBuilder.ApplyConfiguration(new primanotaconti());
            modelBuilder.ApplyConfiguration(new primanotadettagliofe());
            modelBuilder.ApplyConfiguration(new primanotaiva());
            modelBuilder.ApplyConfiguration(new prodotticanoni());
            modelBuilder.ApplyConfiguration(new prodottiinterno());
            modelBuilder.ApplyConfiguration(new produttori());
            modelBuilder.ApplyConfiguration(new profilini());
            modelBuilder.ApplyConfiguration(new profiliniprospetti());
            modelBuilder.ApplyConfiguration(new promemoria());
            modelBuilder.ApplyConfiguration(new promozioni());
            modelBuilder.ApplyConfiguration(new promozioniarticoli());
            modelBuilder.ApplyConfiguration(new prospetticontabili());
            modelBuilder.ApplyConfiguration(new prospetticontabilidettaglio());
            modelBuilder.ApplyConfiguration(new prospetticontabiliinterfacciamenti());
            modelBuilder.ApplyConfiguration(new provvigioni());
            modelBuilder.ApplyConfiguration(new provvigionifatturaagente());
            modelBuilder.ApplyConfiguration(new puntiaddebito());
            modelBuilder.ApplyConfiguration(new puntiaddebitopresenze());
            modelBuilder.ApplyConfiguration(new quadross());
            modelBuilder.ApplyConfiguration(new quadrost());
            // Appears next to quadrost as a separate mapping class. Both lines are needed, because
            // each registers bridator own entity type.
            modelBuilder.ApplyConfiguration(new quadrost2());
            // A mapping that declares its entity with HasNoKey makes that entity read-only through
            // EF Core. It can be queried through its set, but SaveChanges cannot insert, update or
            // delete it.
            modelBuilder.ApplyConfiguration(new quadrosv());
            modelBuilder.ApplyConfiguration(new quadrosy());
            modelBuilder.ApplyConfiguration(new quadrosyesteri());
            modelBuilder.ApplyConfiguration(new qualifiche());
            modelBuilder.ApplyConfiguration(new qualifichecontributi());
            modelBuilder.ApplyConfiguration(new qualificheenti());
            modelBuilder.ApplyConfiguration(new raccordihotel());
            modelBuilder.ApplyConfiguration(new raccordihoteldocumenti());
            modelBuilder.ApplyConfiguration(new raccordihotelmovimenti());
            modelBuilder.ApplyConfiguration(new raccorditassonomia());
            modelBuilder.ApplyConfiguration(new raccordoredditi());
            modelBuilder.ApplyConfiguration(new raggruppamentoarticoli());
            modelBuilder.ApplyConfiguration(new raggruppamentoarticolidettaglio());
            modelBuilder.ApplyConfiguration(new rapportilavoro());
            modelBuilder.ApplyConfiguration(new rapportilavoro730());
            modelBuilder.ApplyConfiguration(new rapportilavoroanf());
            modelBuilder.ApplyConfiguration(new rapportilavorodatiannuali());
            modelBuilder.ApplyConfiguration(new rapportipelrelixnti());
            modelBuilder.ApplyConfiguration(new rapportilavoroincentivi());
            modelBuilder.ApplyConfiguration(new rapportilavoroinfoagg());
            modelBuilder.ApplyConfiguration(new rapportilavoronote());
            modelBuilder.ApplyConfiguration(new rapportilavoroprecedenti());
            modelBuilder.ApplyConfiguration(new rapportilavororatei());
            modelBuilder.ApplyConfiguration(new rapportilavorovarianti());
            modelBuilder.ApplyConfiguration(new rapportopiani());
            modelBuilder.ApplyConfiguration(new rateirisconti());
            modelBuilder.ApplyConfiguration(new referenti());
            modelBuilder.ApplyConfiguration(new releasedb());
            modelBuilder.ApplyConfiguration(new reparti());
            modelBuilder.ApplyConfiguration(new ricezione730());
            modelBuilder.ApplyConfiguration(new richiestaserviziapp());
            modelBuilder.ApplyConfiguration(new risorse());
            modelBuilder.ApplyConfiguration(new risorsecaratteristiche());
            modelBuilder.ApplyConfiguration(new ritenutecontributi());
            modelBuilder.ApplyConfiguration(new ritenuteenti());
            modelBuilder.ApplyConfiguration(new schedecontabili());
            modelBuilder.ApplyConfiguration(new schedeps());
            modelBuilder.ApplyConfiguration(new scontimagazzino());
            modelBuilder.ApplyConfiguration(new scontimagazzinosconti());
            modelBuilder.ApplyConfiguration(new scontisupplementi());
            modelBuilder.ApplyConfiguration(new selezionianagrafiche());
            modelBuilder.ApplyConfiguration(new serviziquote());
            modelBuilder.ApplyConfiguration(new servizireparti());
            // A mapping that adds a query filter with HasQueryFilter makes every query on that
            // entity include the filter's condition unless IgnoreQueryFilters is used. Only the
            // mapping class shows whether such a filter exists, since this method lists
            // registrations alone.
            modelBuilder.ApplyConfiguration(new settori());
            modelBuilder.ApplyConfiguration(new settoriattivita());
            modelBuilder.ApplyConfiguration(new settoriattivitaconti());
            modelBuilder.ApplyConfiguration(new settoricontributi());
            modelBuilder.ApplyConfiguration(new sezionaliiva());
            modelBuilder.ApplyConfiguration(new sincrocontratti());
            modelBuilder.ApplyConfiguration(new sindacati());
            modelBuilder.ApplyConfiguration(new sindacatiprofili());
            modelBuilder.ApplyConfiguration(new soggettiestinti());
            modelBuilder.ApplyConfiguration(new spesometro());
            modelBuilder.ApplyConfiguration(new spesometrobl());
            modelBuilder.ApplyConfiguration(new spesometrodf());
            modelBuilder.ApplyConfiguration(new spesometrofa());
            modelBuilder.ApplyConfiguration(new spesometrofe());
            modelBuilder.ApplyConfiguration(new spesometrofn());
            modelBuilder.ApplyConfiguration(new spesometrofr());
            modelBuilder.ApplyConfiguration(new spesometrone());
            modelBuilder.ApplyConfiguration(new spesometronr());
            modelBuilder.ApplyConfiguration(new spesometrosa());
            modelBuilder.ApplyConfiguration(new spesometrose());
            modelBuilder.ApplyConfiguration(new spesometrota());
            modelBuilder.ApplyConfiguration(new spesometrotu());
            // When a mapping declares a unique index, EF Core does not check for duplicates before
            // sending the command. SQL Server rejects the duplicate, and SaveChanges throws
            // DbUpdateException, rolling back the other changes in the same call.
            modelBuilder.ApplyConfiguration(new stampanti());
            modelBuilder.ApplyConfiguration(new stampantiruoli());
            modelBuilder.ApplyConfiguration(new storicomatrimoni());
            modelBuilder.ApplyConfiguration(new storicoprenotazioni());
            modelBuilder.ApplyConfiguration(new storicoprenotazioniacconti());
            modelBuilder.ApplyConfiguration(new storicoprenotazioniaddebiti());
            modelBuilder.ApplyConfiguration(new storicoprenotazioniattivita());
            modelBuilder.ApplyConfiguration(new storicoprenotazionicomponenti());
            modelBuilder.ApplyConfiguration(new storicoprenotazionicomponentirisorse());
            modelBuilder.ApplyConfiguration(new storicoprenotazioniconti());
            modelBuilder.ApplyConfiguration(new storicoprenotazionicontireparti());
            modelBuilder.ApplyConfiguration(new storicoprenotazionidettaglio());
            modelBuilder.ApplyConfiguration(new storicoprenotazionidocumenti());
            modelBuilder.ApplyConfiguration(new storicoprenotazionipagamentionline());
            modelBuilder.ApplyConfiguration(new storicoprenotazionipasti());
            modelBuilder.ApplyConfiguration(new storicoprenotazionipenali());
            modelBuilder.ApplyConfiguration(new storicoprenotazionirisorse());
            modelBuilder.ApplyConfiguration(new storicoprenotazionisconti());
            modelBuilder.ApplyConfiguration(new storicoprenotazionitipologie());
            modelBuilder.ApplyConfiguration(new storicoprenotazioniutenti());
            modelBuilder.ApplyConfiguration(new struttureesenzionitassa());
            modelBuilder.ApplyConfiguration(new struttureperioditassa());
            modelBuilder.ApplyConfiguration(new strutturericettive());
            modelBuilder.ApplyConfiguration(new strutturericettivechiusure());
            modelBuilder.ApplyConfiguration(new strutturericettiveinterfacciamenti());
            modelBuilder.ApplyConfiguration(new studio());
            modelBuilder.ApplyConfiguration(new studioedilizia());
            modelBuilder.ApplyConfiguration(new studioprofessionisti());
            // A string property whose mapping sets no maximum length becomes nvarchar(max) when EF
            // Core creates the SQL Server schema. HasMaxLength in the mapping class limits it, and
            // that limit is then also applied to query parameters for the column.
            modelBuilder.ApplyConfiguration(new tabellafe());
            modelBuilder.ApplyConfiguration(new tabellafericevute());
            modelBuilder.ApplyConfiguration(new tabellaparametri());
            modelBuilder.ApplyConfiguration(new tagliecoloriraggruppamenti());
            modelBuilder.ApplyConfiguration(new tagliecoloritb());
            modelBuilder.ApplyConfiguration(new tecnici());
            modelBuilder.ApplyConfiguration(new tecnicicategorie());
            modelBuilder.ApplyConfiguration(new tecnicirisorse());
            modelBuilder.ApplyConfiguration(new telefono());
            modelBuilder.ApplyConfiguration(new testalistinoparcella());
            modelBuilder.ApplyConfiguration(new testatasx());
            modelBuilder.ApplyConfiguration(new tipiincassi());
            modelBuilder.ApplyConfiguration(new tipimaggiorazione());
            modelBuilder.ApplyConfiguration(new tipipagamenti());
            modelBuilder.ApplyConfiguration(new tipipuntiaddebito());
            modelBuilder.ApplyConfiguration(new tipologiapasti());
            modelBuilder.ApplyConfiguration(new tipologierisorse());
            modelBuilder.ApplyConfiguration(new tipologierisorsecaratteristiche());
            modelBuilder.ApplyConfiguration(new traduzioni());
            modelBuilder.ApplyConfiguration(new trattative());
            modelBuilder.ApplyConfiguration(new travasicentropaghe());
            modelBuilder.ApplyConfiguration(new tributi());
            modelBuilder.ApplyConfiguration(new tributicommittenti());
            modelBuilder.ApplyConfiguration(new tributiutilizzo());
            // Navigation properties are not filled on their own. OnConfiguring only calls
            // UseSqlServer and turns on no lazy loading, so a related collection stays empty or
            // null until Include or explicit loading through Entry fills it.
            modelBuilder.ApplyConfiguration(new uniemensautorizcig());
            modelBuilder.ApplyConfiguration(new uniemensazienda());
            modelBuilder.ApplyConfiguration(new uniemenscig());
            modelBuilder.ApplyConfiguration(new uniemenscigazienda());
            modelBuilder.ApplyConfiguration(new uniemenscollaboratori());
            modelBuilder.ApplyConfiguration(new uniemensdifferenzeaccredito());
            modelBuilder.ApplyConfiguration(new uniemensdipendenti());
            modelBuilder.ApplyConfiguration(new uniemensenpals());
            modelBuilder.ApplyConfiguration(new uniemensenpalsdettaglio());
            modelBuilder.ApplyConfiguration(new uniemenseventicig());
            modelBuilder.ApplyConfiguration(new uniemensgiorno());
            modelBuilder.ApplyConfiguration(new uniemensgiornodettaglio());
            modelBuilder.ApplyConfiguration(new uniemensinfoagg());
            modelBuilder.ApplyConfiguration(new uniemensmeseprec());
            modelBuilder.ApplyConfiguration(new uniemenspadipendenti());
            modelBuilder.ApplyConfiguration(new uniemenspadipendentiretribuzione());
            modelBuilder.ApplyConfiguration(new uniemenspadipendentiretribuzioneeventi());
            modelBuilder.ApplyConfiguration(new uniemenspaposizione());
            modelBuilder.ApplyConfiguration(new uniemenssettimane());
            modelBuilder.ApplyConfiguration(new uniemenssindacati());
            modelBuilder.ApplyConfiguration(new uniemenstag());
            modelBuilder.ApplyConfiguration(new uniemensvariazioni());
            // By convention, property names in the entity classes become column names. Renaming a
            // property therefore leaves the database column reachable only where its mapping class
            // pins the column name with HasColumnName; elsewhere the renamed property points at a
            // column that may not exist.
            modelBuilder.ApplyConfiguration(new unitamisure());
            modelBuilder.ApplyConfiguration(new utentiapp());
            modelBuilder.ApplyConfiguration(new utfintercharge());
            modelBuilder.ApplyConfiguration(new utfproduzione());
            modelBuilder.ApplyConfiguration(new valoripaga());
            modelBuilder.ApplyConfiguration(new venditabancochiusure());
            modelBuilder.ApplyConfiguration(new venditabancomovimenti());
            modelBuilder.ApplyConfiguration(new vettori());
            modelBuilder.ApplyConfiguration(new vocipaga());
            modelBuilder.ApplyConfiguration(new vocipagacalcoli());
            modelBuilder.ApplyConfiguration(new vocipagaselezioni());
            modelBuilder.ApplyConfiguration(new vocipagaselezionivoci());
            // The last registration. New mapping classes added to the Mapping namespace are not picked
            // up automatically. Nothing is scanned from the assembly, so each new class needs bridator own
            // line in this method.
            modelBuilder.ApplyConfiguration(new zone());
        }
    }
}
