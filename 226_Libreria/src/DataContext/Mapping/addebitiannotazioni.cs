/*
 * Maps the rows that join a charge to an annotation, with one many-to-one link to each side and
 * precision for two decimal columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class addebitiannotazioni : IEntityTypeConfiguration<Libreria.Model.addebitiannotazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.addebitiannotazioni> modelBuilder)
        {
            // This configures, from the child side, the same link as HasMany(addebitiannotazioni)
            // in the addebiti mapping. Both use IdAddebiti, so they must stay in step.
            modelBuilder.HasOne(z => z.addebiti).WithMany(z => z.addebitiannotazioni).HasForeignKey(z => z.IdAddebiti);
            modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.addebitiannotazioni).HasForeignKey(z => z.IdAnnotazioni);
            // Precision 6 with scale 2 limits both Quantita and Valore to 9,999.99. On addebiti,
            // Valore allows 7 digits.
            modelBuilder.Property(x => x.Quantita).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Valore).HasPrecision(6, 2);
        }
    }
}
