/*
 * Maps irpefregionaledetrazioni rows to a regioni parent through IdRegioni and sets decimal shapes
 * for the deduction amounts, their limits and a divisor.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class irpefregionaledetrazioni : IEntityTypeConfiguration<Libreria.Model.irpefregionaledetrazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.irpefregionaledetrazioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.regioni)
                .WithMany(z => z.irpefregionaledetrazioni)
                .HasForeignKey(z => z.IdRegioni);

            // Deduction amounts use decimal(6,2), so the largest value that can be stored is
            // 9999.99.
            modelBuilder.Property(x => x.DetrazioneBase)
                .HasPrecision(6, 2);

            modelBuilder.Property(x => x.DetrazioneUlteriore)
                .HasPrecision(6, 2);

            // Limits use decimal(8,2), so at most 999999.99, which is two more integer digits than
            // the deductions.
            modelBuilder.Property(x => x.LimiteDetrazioneUlteriore)
                .HasPrecision(8, 2);

            // The divisor has the same shape as the limits, with values up to 999999.99.
            modelBuilder.Property(x => x.DivisoreDetrazioneUlteriore)
                .HasPrecision(8, 2);

            modelBuilder.Property(x => x.LimiteFigli)
                .HasPrecision(8, 2);

            modelBuilder.Property(x => x.DetrazioneFigli)
                .HasPrecision(6, 2);

            modelBuilder.Property(x => x.DetrazioneDisabili)
                .HasPrecision(6, 2);

        }
    }
}
