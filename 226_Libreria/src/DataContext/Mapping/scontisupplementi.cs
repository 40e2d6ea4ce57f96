/*
 * Configures scontisupplementi as the child of one reparti row. It is also the parent of two
 * collections, ctrhotelsconti and prenotazionisconti, and its Valore column gets fixed decimal
 * precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class scontisupplementi : IEntityTypeConfiguration<Libreria.Model.scontisupplementi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.scontisupplementi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.reparti)
                    .WithMany(z => z.scontisupplementi)
                    .HasForeignKey(z => z.IdReparto);

            // Two different child types each hold their own IdScontiSupplementi column. The key
            // name is the same, but the links are separate.
            modelBuilder.HasMany(z => z.ctrhotelsconti)
                    .WithOne(z => z.scontisupplementi)
                    .HasForeignKey(z => z.IdScontiSupplementi);

            modelBuilder.HasMany(z => z.prenotazionisconti)
                    .WithOne(z => z.scontisupplementi)
                    .HasForeignKey(z => z.IdScontiSupplementi);

            // Precision 5 with scale 2 allows at most three integer digits, so the largest value
            // is 999.99.
            modelBuilder.Property(x => x.Valore)
                .HasPrecision(5, 2);
        }
    }
}
