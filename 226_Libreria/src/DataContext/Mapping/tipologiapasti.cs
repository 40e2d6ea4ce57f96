/*
 * Links each pastierogati row to its meal type through IdTipologiaPasti and fixes the precision of
 * the meal type's Importo.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tipologiapasti : IEntityTypeConfiguration<Model.tipologiapasti>
    {
        public void Configure(EntityTypeBuilder<Model.tipologiapasti> modelBuilder)
        {
            modelBuilder.HasMany(z => z.pastierogati)
                .WithOne(z => z.tipologiapasti)
                .HasForeignKey(z => z.IdTipologiaPasti);

            // Precision 5 with scale 2 allows values up to 999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(5, 2);

        }

    }
}
