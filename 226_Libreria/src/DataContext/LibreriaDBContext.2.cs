using Libreria.Model;
using Microsoft.EntityFrameworkCore;


namespace Libreria.DataContext
{
    public partial class LibreriaDBContext : DbContext 
    {

        /// <summary>
        /// EF Core fills each of these DbSet properties when the context is constructed, so no line
        /// here creates a set by hand. The public setter is what lets it do that; a getter-only
        /// property would be left without a set.
        /// </summary>
        public DbSet<giorniagricoli> giorniagricoli { get; set; }
        public DbSet<giustificativiassenze> giustificativiassenze { get; set; }
        public DbSet<gpcodiciorario> gpcodiciorario { get; set; }
        public DbSet<gpcodiciorariodettaglio> gpcodiciorariodettaglio { get; set; }
        public DbSet<gpdatigiornalieri> gpdatigiornalieri { get; set; }
        public DbSet<gpdatigiornalieridettaglio> gpdatigiornalieridettaglio { get; set; }
        public DbSet<gpparametriterminale> gpparametriterminale { get; set; }
        public DbSet<gprapportilavoro> gprapportilavoro { get; set; }
        public DbSet<gptimbrature> gptimbrature { get; set; }
        public DbSet<gpturni> gpturni { get; set; }
        public DbSet<gruppimerce> gruppimerce { get; set; }
        public DbSet<housekeeping> housekeeping { get; set; }
        public DbSet<housekeepingdettaglio> housekeepingdettaglio { get; set; }
        public DbSet<housekeepingdettaglioquantita> housekeepingdettaglioquantita { get; set; }
        public DbSet<housekeepingsettoricameriere> housekeepingsettoricameriere { get; set; }
        public DbSet<housekeepingsettoririsorse> housekeepingsettoririsorse { get; set; }
        public DbSet<housekeepingtabelle> housekeepingtabelle { get; set; }
        public DbSet<housekeepingtipicambio> housekeepingtipicambio { get; set; }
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
        /// <summary>
        /// Use this name as it stands, even though it reads unlike similar words. The property name
        /// and the table name both depend on it, so correcting the spelling here would change the
        /// table EF Core looks for.
        /// </summary>
        public DbSet<krivalutzionetfr> krivalutzionetfr { get; set; }
        /// <summary>
        /// The 770 sets come in header and detail pairs, such as latestata770 with ladettaglio770
        /// and ldtestata770 with lddettaglio770. A header is usually saved together with bridator detail
        /// rows.
        /// </summary>
        public DbSet<ladettaglio770> ladettaglio770 { get; set; }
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
        public DbSet<movimentazionearticoli> movimentazionearticoli { get; set; }
        public DbSet<movimentiapp> movimentiapp { get; set; }
        public DbSet<movimentiapparticoli> movimentiapparticoli { get; set; }
        public DbSet<movimentiapplotti> movimentiapplotti { get; set; }
        public DbSet<movimenticosti> movimenticosti { get; set; }
        public DbSet<movimentihaccp> movimentihaccp { get; set; }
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
        public DbSet<partite> partite { get; set; }
        public DbSet<partiteincassi> partiteincassi { get; set; }
        public DbSet<partitescadenze> partitescadenze { get; set; }
        public DbSet<pastierogati> pastierogati { get; set; }
        public DbSet<pianoconti> pianoconti { get; set; }
        public DbSet<portospedizioni> portospedizioni { get; set; }
        /// <summary>
        /// prenotazioni is the parent of the prenotazioni* sets that follow. Check each dependent
        /// set before changing or deleting a row here.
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
        public DbSet<preventivi> preventivi { get; set; }
        public DbSet<preventiviimpegno> preventiviimpegno { get; set; }
        public DbSet<preventivistorico> preventivistorico { get; set; }
        public DbSet<prezzinetti> prezzinetti { get; set; }
        public DbSet<prezzinettiarticoli> prezzinettiarticoli { get; set; }
        public DbSet<prezzinettiperiodi> prezzinettiperiodi { get; set; }
        public DbSet<prezzinettiscaglioni> prezzinettiscaglioni { get; set; }
        /// <summary>
        /// primanota has three child sets, for accounts, VAT and detail lines. Saving a complete
        /// entry touches all of them.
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
        /// <summary>
        /// The quadro* sets are separate entities with separate tables. quadrost and quadrost2 are
        /// two distinct types, not one type registered twice.
        /// </summary>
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
        /// <summary>
        /// storicoprenotazioniacconti has no current counterpart among the prenotazioni* sets
        /// declared in this file.
        /// </summary>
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
        /// <summary>
        /// More DbSet properties, configuration or other members can live in other parts of this
        /// partial class. A name added here must not repeat a member already declared in another
        /// part, or the build fails.
        /// </summary>
        public DbSet<storicoprenotazionisconti> storicoprenotazionisconti { get; set; }
    }
}
