/*
 * Defines the main Entity Framework Core context for a SQL Server database and exposes twenty-one
 * entity sets. It takes its connection string from InfoGlobali.StringaConnessioneSystem() when the
 * context configures itself. When the model is built, it applies one mapping class from
 * Libreria.DataContext.Mapping for each set. The mapping classes shown for abilitazionistampe and
 * accessi leave Configure empty, so EF Core conventions alone describe those two tables.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext
{
    /// <summary>
    /// No constructor is declared, so callers create the context with new. Its database comes only
    /// from OnConfiguring.
    /// </summary>
    public class LibreriaSystemContext : DbContext
    {
        /// <summary>
        /// Each property has the same name as its entity type. Unless a mapping sets a table name,
        /// EF Core uses this property name as the table name, so renaming a property can change
        /// which table is queried.
        /// </summary>
        public DbSet<abilitazionistampe> abilitazionistampe { get; set; }
        public DbSet<accessi> accessi { get; set; }
        public DbSet<cliente> cliente { get; set; }
        public DbSet<dgprocedura> dgprocedura { get; set; }
        public DbSet<formule> formule { get; set; }
        public DbSet<gruppidebug> gruppidebug { get; set; }
        public DbSet<gruppilicenza> gruppilicenza { get; set; }
        public DbSet<layoutlistview> layoutlistview { get; set; }
        public DbSet<locktabella> locktabella { get; set; }
        public DbSet<logaccessi> logaccessi { get; set; }
        public DbSet<menuprofili> menuprofili { get; set; }
        public DbSet<moduli> moduli { get; set; }
        public DbSet<moduliattivi> moduliattivi { get; set; }
        public DbSet<moduliattivianno> moduliattivianno { get; set; }
        public DbSet<moduliprofili> moduliprofili { get; set; }
        public DbSet<profili> profili { get; set; }
        public DbSet<programmi> programmi { get; set; }
        public DbSet<releaseprg> releaseprg { get; set; }
        public DbSet<skin> skin { get; set; }
        public DbSet<tabmenu> tabmenu { get; set; }
        public DbSet<utenti> utenti { get; set; }

        /// <summary>
        /// The connection string is read here, not passed in through DbContextOptions. Whatever
        /// InfoGlobali returns when an instance is configured decides which database that instance
        /// uses.
        /// </summary>
        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
            => optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneSystem());

        /// <summary>
        /// Each DbSet entity gets bridator configuration applied here; an entity added as a DbSet but
        /// not listed below falls back to EF Core conventions only.
        /// </summary>
        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            // The mapping classes have the same simple names as the entity types brought in by
            // using Libreria.Model. The full namespace makes sure the configuration class is
            // created, not the entity.
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.abilitazionistampe());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.accessi());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.cliente());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.dgprocedura());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.formule());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.gruppidebug());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.gruppilicenza());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.layoutlistview());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.locktabella());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.logaccessi());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.menuprofili());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.moduli());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.moduliattivi());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.moduliattivianno());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.moduliprofili());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.profili());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.programmi());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.releaseprg());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.skin());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.tabmenu());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.utenti());
        }
    }
}
