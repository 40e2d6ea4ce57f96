/*
 * Maps the provvigioni entity for EF Core: it belongs to one movimentimagazzino row and one agenti
 * row, owns a list of provvigionifatturaagente rows, and sets the decimal size of its two amounts.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{

    public class provvigioni : IEntityTypeConfiguration<Libreria.Model.provvigioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.provvigioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.movimentimagazzino).WithMany(z => z.provvigioni).HasForeignKey(z => z.Idmovimentimagazzino);
            modelBuilder.HasOne(z => z.agenti).WithMany(z => z.provvigioni).HasForeignKey(z => z.IdAgente);
            // provvigionifatturaagente sets up this same link from its own side, so both must name
            // the same two navigations and IdProvvigione, or EF Core sees conflicting setups.
            modelBuilder.HasMany(z => z.provvigionifatturaagente).WithOne(z => z.provvigioni).HasForeignKey(z => z.IdProvvigione);
            // Precision 10 with scale 2 allows values up to 99,999,999.99, the same size as
            // ImportoFatturaAgente.
            modelBuilder.Property(x => x.Imponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.ImportoProvvigioni).HasPrecision(10, 2);
        }
    }
}
