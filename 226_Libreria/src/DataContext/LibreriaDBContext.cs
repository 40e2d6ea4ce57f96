#nullable disable
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext
{
    public partial class LibreriaDBContext : DbContext
    {
        /// <summary>
        /// Stores the database name chosen by the caller for this instance, so one context type can
        /// work against a different database per instance. The constructor only records the name;
        /// it checks nothing, and null or empty is stored as given.
        /// </summary>
        public LibreriaDBContext(string databaseelaborato)
        {
            // This assignment is the only thing that ties the instance to a database. Any code
            // that picks the database from Databaseelaborato sees it only when this constructor
            // was used.
            this.Databaseelaborato = databaseelaborato;
        }

        /// <summary>
        /// Leaves Databaseelaborato unset. EF Core tooling and any activation that cannot pass
        /// arguments can still build the context this way. Code that reads Databaseelaborato must
        /// therefore cope with the default null.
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
        public DbSet<acciseregistrianno> acciseregistrianno { get; set; }
        public DbSet<acconticedolini> acconticedolini { get; set; }
        public DbSet<account> account { get; set; }
        public DbSet<addebiti> addebiti { get; set; }
        public DbSet<addebitiannotazioni> addebitiannotazioni { get; set; }
        public DbSet<agenda> agenda { get; set; }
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
        /// The apprendistato sets split seniority, effective dates and values into their own
        /// tables. Changes to one usually need checking against the others.
        /// </summary>
        public DbSet<apprendistato> apprendistato { get; set; }
        public DbSet<apprendistatoanzianita> apprendistatoanzianita { get; set; }
        public DbSet<apprendistatodecorrenze> apprendistatodecorrenze { get; set; }
        public DbSet<apprendistatovalori> apprendistatovalori { get; set; }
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
        public DbSet<articolitaglie> articolitaglie { get; set; }
        public DbSet<articoliunitamisure> articoliunitamisure { get; set; }
        public DbSet<assegnazioni> assegnazioni { get; set; }
        public DbSet<assistenza> assistenza { get; set; }
        public DbSet<attivazioni> attivazioni { get; set; }
        public DbSet<autorizzazionecigdettaglio> autorizzazionecigdettaglio { get; set; }
        public DbSet<autorizzazionicig> autorizzazionicig { get; set; }
        public DbSet<autorizzazionicigsr41> autorizzazionicigsr41 { get; set; }
        /// <summary>
        /// The aziende sets hold company-level data and bridator per-year and per-agency children.
        /// Several of them pair a base set with an "anno" or "datiannuali" set that keeps values by
        /// year.
        /// </summary>
        public DbSet<aziende> aziende { get; set; }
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
        /// The cedolini sets hold a payslip's parts: header, body, footer, events, accruals,
        /// severance and numbering. Adding or removing one of these sets changes what the model
        /// exposes for payroll.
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
        /// <summary>
        /// The ceebilancio sets hold balance sheet structures, their accounts and their values in
        /// separate tables.
        /// </summary>
        public DbSet<ceebilancio> ceebilancio { get; set; }
        public DbSet<ceebilancioconti> ceebilancioconti { get; set; }
        public DbSet<ceebilancioni> ceebilancioni { get; set; }
        public DbSet<ceebilancionivalori> ceebilancionivalori { get; set; }
        public DbSet<ceebilanciovalori> ceebilanciovalori { get; set; }
        public DbSet<centricosto> centricosto { get; set; }
        public DbSet<certificazioni> certificazioni { get; set; }
        /// <summary>
        /// The cespiti sets hold the fixed-asset register, depreciation coefficients, groups,
        /// movements and account links.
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
        public DbSet<clifor> clifor { get; set; }
        public DbSet<clifordestinazioni> clifordestinazioni { get; set; }
        public DbSet<codiciiva> codiciiva { get; set; }
        public DbSet<commesse> commesse { get; set; }
        public DbSet<comunicazioni> comunicazioni { get; set; }
        public DbSet<comunicazioniletture> comunicazioniletture { get; set; }
        /// <summary>
        /// The condomini sets cover buildings, per-thousand shares, budgets, final accounts,
        /// movements and payments. Quote and table sets come in pairs with a per-building or
        /// per-staircase link set.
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
        /// The ctrhotel sets hold hotel contract data: charges, dates, changes, several price
        /// tables, discounts, seasons and room types. The price data is split across date, service
        /// and history sets.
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
        public DbSet<datife> datife { get; set; }
        public DbSet<datifedocumenti> datifedocumenti { get; set; }
        public DbSet<datiferighimovimenti> datiferighimovimenti { get; set; }
        public DbSet<datirt> datirt { get; set; }
        public DbSet<deleghe> deleghe { get; set; }
        public DbSet<deposito> deposito { get; set; }
        public DbSet<depositoperiodoutilizzo> depositoperiodoutilizzo { get; set; }
        public DbSet<depositopulizie> depositopulizie { get; set; }
        public DbSet<depositosanificazioni> depositosanificazioni { get; set; }
        public DbSet<depositotemperature> depositotemperature { get; set; }
        public DbSet<dettagliolistinoparcella> dettagliolistinoparcella { get; set; }
        public DbSet<dettagliosx> dettagliosx { get; set; }
        /// <summary>
        /// The dg sets exist one per business area: accounting, hotel, warehouse, payroll, billing,
        /// attendance and catering.
        /// </summary>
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
        public DbSet<fondipensione> fondipensione { get; set; }
        public DbSet<fondipensioneprofili> fondipensioneprofili { get; set; }
        public DbSet<frontespizio770> frontespizio770 { get; set; }
        public DbSet<frontespiziocu> frontespiziocu { get; set; }
        /// <summary>
        /// The ftp sets hold customer-support content: updates, FAQs, news, deadlines, sections and
        /// utilities.
        /// </summary>
        public DbSet<ftpaggiornamenti> ftpaggiornamenti { get; set; }
        public DbSet<ftpfaq> ftpfaq { get; set; }
        public DbSet<ftpnews> ftpnews { get; set; }
        public DbSet<ftpscadenze> ftpscadenze { get; set; }
        public DbSet<ftpsezione> ftpsezione { get; set; }
        public DbSet<ftputility> ftputility { get; set; }
        public DbSet<gestionepuntiaddebito> gestionepuntiaddebito { get; set; }
        public DbSet<giacenze> giacenze { get; set; }
    }
}
