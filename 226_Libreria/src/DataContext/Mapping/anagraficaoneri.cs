/*
 * Ties each anagraficaoneri row to one anagrafica through IdAnagrafica and sets the decimal size
 * of AmmontareDetrazione.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anagraficaoneri : IEntityTypeConfiguration<Libreria.Model.anagraficaoneri>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficaoneri> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
                .WithMany(z => z.anagraficaoneri)
                .HasForeignKey(z => z.IdAnagrafica);

            // Precision 8, scale 2 allows values up to 999999.99.
            modelBuilder
                .Property(x => x.AmmontareDetrazione)
                .HasPrecision(8, 2);

        }
    }
}
