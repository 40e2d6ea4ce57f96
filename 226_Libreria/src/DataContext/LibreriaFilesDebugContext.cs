/*
 * Maps four of the tables in LibreriaFilesContext, using the same entity types and Mapping
 * classes, over the connection string returned by InfoGlobali.StringaConnessioneFilesDebug() for
 * each instance.
 */
using Libreria.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext
{
    public class LibreriaFilesDebugContext : DbContext
    {
        public DbSet<contratticnel> contratticnel { get; set; }

        public DbSet<contrattiuniemens> contrattiuniemens { get; set; }

        public DbSet<tabelle> tabelle { get; set; }

        public DbSet<tipitabelle> tipitabelle { get; set; }

        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        {
            optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneFilesDebug());
        }

        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            // An entity left out of these four calls would fall back to EF Core conventions in
            // this context only.
            modelBuilder.ApplyConfiguration(new Mapping.contratticnel());
            modelBuilder.ApplyConfiguration(new Mapping.contrattiuniemens());
            modelBuilder.ApplyConfiguration(new Mapping.tabelle());
            modelBuilder.ApplyConfiguration(new Mapping.tipitabelle());
        }
    }
}
