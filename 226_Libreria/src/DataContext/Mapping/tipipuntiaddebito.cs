/*
 * Maps the two collections that belong to a charge point type, puntiaddebito and
 * ctrhotelprezzipda, each linked by an IdTipiPuntiAddebito foreign key on the dependent row.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tipipuntiaddebito : IEntityTypeConfiguration<Model.tipipuntiaddebito>
    {
        public void Configure(EntityTypeBuilder<Model.tipipuntiaddebito> modelBuilder)
        {
            // Each charge point and each row of ctrhotelprezzipda refers to bridator type through
            // IdTipiPuntiAddebito.
            modelBuilder.HasMany(z => z.puntiaddebito)
                .WithOne(z => z.tipipuntiaddebito)
                .HasForeignKey(z => z.IdTipiPuntiAddebito);

            // Both dependent tables use the same column name, but this is a separate relationship
            // with its own foreign key.
            modelBuilder.HasMany(z => z.ctrhotelprezzipda)
                .WithOne(z => z.tipipuntiaddebito)
                .HasForeignKey(z => z.IdTipiPuntiAddebito);

        }
    }
}
