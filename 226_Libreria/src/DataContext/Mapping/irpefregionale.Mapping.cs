/*
 * Maps irpefregionale rows to a regioni parent through IdRegioni and shapes its income and rate
 * columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class irpefregionale : IEntityTypeConfiguration<Libreria.Model.irpefregionale>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.irpefregionale> modelBuilder)
        {

            modelBuilder.HasOne(z => z.regioni)
                .WithMany(z => z.irpefregionale)
                .HasForeignKey(z => z.IdRegioni);

            // Incomes use decimal(11,2), so at most 999999999.99.
            modelBuilder.Property(x => x.Reddito)
                .HasPrecision(11, 2);

            // Both rates use decimal(4,2), which caps them at 99.99; for example, 1.73 is stored
            // exactly.
            modelBuilder.Property(x => x.Aliquota)
                .HasPrecision(4, 2);

            modelBuilder.Property(x => x.AliquotaHandicap)
                .HasPrecision(4, 2);

            // RedditoUnico has the same upper bound as Reddito, 999999999.99.
            modelBuilder.Property(x => x.RedditoUnico)
                .HasPrecision(11, 2);

        }
    }
}
