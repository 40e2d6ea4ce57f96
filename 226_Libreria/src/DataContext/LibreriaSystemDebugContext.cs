/*
 * Defines a second SQL Server context that exposes only five of the entity sets in
 * LibreriaSystemContext. Its connection string comes from
 * InfoGlobali.StringaConnessioneSystemDebug().
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext
{
    public class LibreriaSystemDebugContext : DbContext
    {
        public DbSet<menuprofili> menuprofili { get; set; }
        public DbSet<moduli> moduli { get; set; }
        public DbSet<profili> profili { get; set; }
        public DbSet<programmi> programmi { get; set; }
        public DbSet<tabmenu> tabmenu { get; set; }

        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
            => optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneSystemDebug());

        /// <summary>
        /// The same five mapping classes are applied as in LibreriaSystemContext. Any change to
        /// them changes how both contexts map these entities.
        /// </summary>
        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.menuprofili());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.moduli());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.profili());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.programmi());
            modelBuilder.ApplyConfiguration(new Libreria.DataContext.Mapping.tabmenu());
        }
    }
}
