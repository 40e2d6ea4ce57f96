using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext
{
    // ********************************************************************************************************************************************
    //
    // Creazione database LibreriaCreaTabelle
    //
    // Data creazione:      Martedì 20 Maggio 2014
    //
    // ********************************************************************************************************************************************


    public class LibreriaCreaTabelleContext : DbContext
    {
        #region DbSet

        /// <summary>
        /// Only these four tables belong to this context. It holds the schema catalogue (databases,
        /// tables, fields, field types), not business data.
        /// </summary>
        public DbSet<Libreria.Model.campi> campi { get; set; }
        public DbSet<Libreria.Model.dbase> dbase { get; set; }
        public DbSet<Libreria.Model.tabelledb> tabelledb { get; set; }
        public DbSet<Libreria.Model.tipicampo> tipicampo { get; set; }

        #endregion DbSet

        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        {
            // The connection string is read on every configuration, and this context does not
            // accept options from outside. Pointing it at another server means changing what that
            // global method returns.
            optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneCreaTabelle());
        }

        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            // Each entity gets bridator key, columns and relationships from bridator mapping class. A DbSet
            // added above without a matching line here falls back to EF Core conventions.
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.campi());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.dbase());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.tabelledb());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.tipicampo());
        }
    }
}
