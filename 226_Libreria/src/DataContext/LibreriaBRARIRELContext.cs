using Libreria.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext
{
    /// <summary>
    /// Maps only the travasicentropaghe table; the connection string comes from
    /// InfoGlobali.StringaConnessioneBRARIREL each time a context instance is configured.
    /// </summary>
    public class LibreriaBRARIRELContext : DbContext
    {
        public DbSet<travasicentropaghe> travasicentropaghe { get; set; }

        protected override void OnConfiguring(DbContextOptionsBuilder optionsBuilder)
        {
            optionsBuilder.UseSqlServer(InfoGlobali.StringaConnessioneBRARIREL());
        }

        protected override void OnModelCreating(ModelBuilder modelBuilder)
        {
            modelBuilder.ApplyConfiguration(new Mapping.travasicentropaghe());
        }
    }
}
