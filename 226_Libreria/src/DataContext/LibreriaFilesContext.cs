/*
 * Exposes 57 reference tables of one SQL Server database through Entity Framework Core, each as a
 * DbSet property named after its entity type. A caller creates the context and queries a DbSet. EF
 * Core translates that query using the model built in OnModelCreating and sends it over the
 * connection set up in OnConfiguring. OnConfiguring runs for each new context instance, so every
 * instance reads the connection string again. OnModelCreating normally runs once per context type,
 * and the cached model is shared by later instances. The properties and the configuration calls
 * list the same entities in the same alphabetical order.
 */
using Libreria.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext
{
    /// <summary>
    /// Context over the shared reference-table database, with one DbSet per mapped table. A table
    /// added here needs both a DbSet property and a matching ApplyConfiguration call in
    /// OnModelCreating, or queries on it will not match bridator table and columns.
    /// </summary>
    public class LibreriaFilesContext : DbContext
    {
        /// <summary>
        /// EF Core assigns a DbSet instance to each of these public settable properties when the
        /// context is constructed, so callers can use them without initializing them; anflivelli
        /// and anftestata are configured by the first two ApplyConfiguration calls.
        /// </summary>
        public DbSet<anflivelli> anflivelli { get; set; }

        public DbSet<anftestata> anftestata { get; set; }

        public DbSet<atecofin> atecofin { get; set; }

        public DbSet<codicidm> codicidm { get; set; }

        public DbSet<comuni> comuni { get; set; }

        public DbSet<contratticnel> contratticnel { get; set; }

        public DbSet<contrattiuniemens> contrattiuniemens { get; set; }

        public DbSet<contributidomestici> contributidomestici { get; set; }

        public DbSet<controllitelematici> controllitelematici { get; set; }

        public DbSet<cpa2008> cpa2008 { get; set; }

        public DbSet<enpalscontributi> enpalscontributi { get; set; }

        public DbSet<enpalstestata> enpalstestata { get; set; }

        public DbSet<esenzionitassasoggiorno> esenzionitassasoggiorno { get; set; }

        public DbSet<esenzionitassasoggiornocodici> esenzionitassasoggiornocodici { get; set; }

        public DbSet<exportcp> exportcp { get; set; }

        public DbSet<fondisolidarietainps> fondisolidarietainps { get; set; }

        public DbSet<fondisolidarietainpscontributi> fondisolidarietainpscontributi { get; set; }

        public DbSet<incentiviinps> incentiviinps { get; set; }

        public DbSet<irpefcomunale> irpefcomunale { get; set; }

        public DbSet<irpefdetrazioni> irpefdetrazioni { get; set; }

        public DbSet<irpefordinaria> irpefordinaria { get; set; }

        public DbSet<irpefregionale> irpefregionale { get; set; }

        public DbSet<irpefregionaledetrazioni> irpefregionaledetrazioni { get; set; }

        public DbSet<lingue> lingue { get; set; }

        public DbSet<livelliretribuzionianpal> livelliretribuzionianpal { get; set; }

        public DbSet<nazioniintra> nazioniintra { get; set; }

        public DbSet<nomenclaturaintra> nomenclaturaintra { get; set; }

        public DbSet<pianitelefonici> pianitelefonici { get; set; }

        public DbSet<pianitelefonicicosti> pianitelefonicicosti { get; set; }

        public DbSet<pianitelefonicicostiorari> pianitelefonicicostiorari { get; set; }

        public DbSet<pianitelefoniciprefissi> pianitelefoniciprefissi { get; set; }

        public DbSet<prefissitelefonici> prefissitelefonici { get; set; }

        public DbSet<prospettini> prospettini { get; set; }

        public DbSet<prospettiniesercizio> prospettiniesercizio { get; set; }

        public DbSet<province> province { get; set; }

        public DbSet<raccordocp> raccordocp { get; set; }

        public DbSet<regioni> regioni { get; set; }

        public DbSet<righidichiarazioni> righidichiarazioni { get; set; }

        public DbSet<sedienti> sedienti { get; set; }

        public DbSet<segnalibri> segnalibri { get; set; }

        public DbSet<segnalibrifiltri> segnalibrifiltri { get; set; }

        public DbSet<segnalibrifiltritabelle> segnalibrifiltritabelle { get; set; }

        public DbSet<tababi> tababi { get; set; }

        public DbSet<tababicab> tababicab { get; set; }

        public DbSet<tabelle> tabelle { get; set; }

        public DbSet<tabelleaccise> tabelleaccise { get; set; }

        public DbSet<tabellesian> tabellesian { get; set; }

        public DbSet<tabf24> tabf24 { get; set; }

        public DbSet<tassonomiabilanci> tassonomiabilanci { get; set; }

        public DbSet<tassonomiabilanciesercizi> tassonomiabilanciesercizi { get; set; }

        public DbSet<tassonomiani> tassonomiani { get; set; }

        public DbSet<tassonomianiesercizio> tassonomianiesercizio { get; set; }

        public DbSet<tipinumerazioni> tipinumerazioni { get; set; }

        public DbSet<tipitabelle> tipitabelle { get; set; }

        public DbSet<ufficifinanziari> ufficifinanziari { get; set; }

        public DbSet<vociredditi> vociredditi { get; set; }

        /// <summary>
        /// This is the last DbSet. A table added after it should get its configuration call after
        /// vociredditiesercizio in OnModelCreating so the two lists stay in step, though EF Core
        /// itself does not depend on that order.
        /// </summary>
        public DbSet<vociredditiesercizio> vociredditiesercizio { get; set; }

        /// <summary>
        /// Builds the options for this one instance only. The cached model from OnModelCreating
        /// does not depend on the connection string, so a single model serves every instance
        /// whatever string it receives.
        /// </summary>
        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        {
            // StringaConnessioneFiles() is evaluated here each time a context instance is
            // configured. If it later returns a different value, contexts created from then on use
            // it, while instances already created keep theirs. UseSqlServer only records the
            // string; no connection is opened until the first query or save.
            optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneFiles());
        }

        /// <summary>
        /// EF Core calls this when it first builds the model for this context type. An exception
        /// thrown by any Mapping class here surfaces on the first use of a context that needs the
        /// model, such as the first query.
        /// </summary>
        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            // Each entity has bridator own Mapping configuration class named after it. The list must
            // cover every DbSet above; an entity left out falls back to EF Core conventions for
            // table, key and column names. The order of these calls does not matter unless two
            // configurations set the same property, and then the later one wins.
            modelBuilder.ApplyConfiguration(new Mapping.anflivelli());
            // Each Mapping class has the same name as the entity class from Libreria.Model. The
            // Mapping qualifier selects the configuration class, and ApplyConfiguration infers the
            // entity type from the IEntityTypeConfiguration that the class implements.
            modelBuilder.ApplyConfiguration(new Mapping.anftestata());
            modelBuilder.ApplyConfiguration(new Mapping.atecofin());
            modelBuilder.ApplyConfiguration(new Mapping.codicidm());
            modelBuilder.ApplyConfiguration(new Mapping.comuni());
            // contratticnel, contrattiuniemens, tabelle and tipitabelle are also configured by
            // LibreriaFilesDebugContext with these same Mapping classes, so editing any of those
            // four configurations changes both contexts.
            modelBuilder.ApplyConfiguration(new Mapping.contratticnel());
            modelBuilder.ApplyConfiguration(new Mapping.contrattiuniemens());
            modelBuilder.ApplyConfiguration(new Mapping.contributidomestici());
            modelBuilder.ApplyConfiguration(new Mapping.controllitelematici());
            modelBuilder.ApplyConfiguration(new Mapping.cpa2008());
            modelBuilder.ApplyConfiguration(new Mapping.enpalscontributi());
            modelBuilder.ApplyConfiguration(new Mapping.enpalstestata());
            modelBuilder.ApplyConfiguration(new Mapping.esenzionitassasoggiorno());
            modelBuilder.ApplyConfiguration(new Mapping.esenzionitassasoggiornocodici());
            modelBuilder.ApplyConfiguration(new Mapping.exportcp());
            modelBuilder.ApplyConfiguration(new Mapping.fondisolidarietainps());
            modelBuilder.ApplyConfiguration(new Mapping.fondisolidarietainpscontributi());
            modelBuilder.ApplyConfiguration(new Mapping.incentiviinps());
            modelBuilder.ApplyConfiguration(new Mapping.irpefcomunale());
            modelBuilder.ApplyConfiguration(new Mapping.irpefdetrazioni());
            modelBuilder.ApplyConfiguration(new Mapping.irpefordinaria());
            modelBuilder.ApplyConfiguration(new Mapping.irpefregionale());
            modelBuilder.ApplyConfiguration(new Mapping.irpefregionaledetrazioni());
            modelBuilder.ApplyConfiguration(new Mapping.lingue());
            modelBuilder.ApplyConfiguration(new Mapping.livelliretribuzionianpal());
            modelBuilder.ApplyConfiguration(new Mapping.nazioniintra());
            modelBuilder.ApplyConfiguration(new Mapping.nomenclaturaintra());
            modelBuilder.ApplyConfiguration(new Mapping.pianitelefonici());
            modelBuilder.ApplyConfiguration(new Mapping.pianitelefonicicosti());
            modelBuilder.ApplyConfiguration(new Mapping.pianitelefonicicostiorari());
            modelBuilder.ApplyConfiguration(new Mapping.pianitelefoniciprefissi());
            modelBuilder.ApplyConfiguration(new Mapping.prefissitelefonici());
            modelBuilder.ApplyConfiguration(new Mapping.prospettini());
            modelBuilder.ApplyConfiguration(new Mapping.prospettiniesercizio());
            modelBuilder.ApplyConfiguration(new Mapping.province());
            modelBuilder.ApplyConfiguration(new Mapping.raccordocp());
            modelBuilder.ApplyConfiguration(new Mapping.regioni());
            modelBuilder.ApplyConfiguration(new Mapping.righidichiarazioni());
            modelBuilder.ApplyConfiguration(new Mapping.sedienti());
            modelBuilder.ApplyConfiguration(new Mapping.segnalibri());
            modelBuilder.ApplyConfiguration(new Mapping.segnalibrifiltri());
            modelBuilder.ApplyConfiguration(new Mapping.segnalibrifiltritabelle());
            // tababi and tababicab are separate entities with separate configurations, so each
            // must be listed here on bridator own.
            modelBuilder.ApplyConfiguration(new Mapping.tababi());
            modelBuilder.ApplyConfiguration(new Mapping.tababicab());
            modelBuilder.ApplyConfiguration(new Mapping.tabelle());
            modelBuilder.ApplyConfiguration(new Mapping.tabelleaccise());
            modelBuilder.ApplyConfiguration(new Mapping.tabellesian());
            modelBuilder.ApplyConfiguration(new Mapping.tabf24());
            modelBuilder.ApplyConfiguration(new Mapping.tassonomiabilanci());
            modelBuilder.ApplyConfiguration(new Mapping.tassonomiabilanciesercizi());
            modelBuilder.ApplyConfiguration(new Mapping.tassonomiani());
            modelBuilder.ApplyConfiguration(new Mapping.tassonomianiesercizio());
            modelBuilder.ApplyConfiguration(new Mapping.tipinumerazioni());
            modelBuilder.ApplyConfiguration(new Mapping.tipitabelle());
            modelBuilder.ApplyConfiguration(new Mapping.ufficifinanziari());
            modelBuilder.ApplyConfiguration(new Mapping.vociredditi());
            // This is the last of 57 calls, one for each DbSet property above and in the same
            // order. When adding a table, count both lists to confirm they still match.
            modelBuilder.ApplyConfiguration(new Mapping.vociredditiesercizio());
        }
    }
}
