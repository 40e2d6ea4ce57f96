/*
 * Maps installment rows. Each belongs to one employment record and one pay item, and it can have
 * many payslip installment rows pointing back at it. Configure sets all three relationships and
 * the decimal sizes of the amount and TFR percentage columns.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    public class rapportilavororatei : Microsoft.EntityFrameworkCore.IEntityTypeConfiguration<Libreria.Model.rapportilavororatei>
    {
        
        public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavororatei> modelBuilder)
        {
            modelBuilder.HasOne(z => z.rapportilavoro)
                            .WithMany(z => z.rapportilavororatei)
                            .HasForeignKey(z => z.IdRapportoLavoro);

            // The foreign key here is VoceCedolino rather than an Id-prefixed column; it
            // references vocipaga.
            modelBuilder.HasOne(z => z.vocipaga)
                            .WithMany(z => z.rapportilavororatei)
                            .HasForeignKey(z => z.VoceCedolino);
    
            // This relationship is configured from the parent side: cedoliniratei rows carry
            // IdRapportiLavoroRatei pointing at this row.
            modelBuilder.HasMany(z => z.cedoliniratei)
                            .WithOne(z => z.rapportilavororatei)
                            .HasForeignKey(z => z.IdRapportiLavoroRatei);

            modelBuilder.Property(x => x.ImportoComplessivo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImportoRata).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImportoOperato).HasPrecision(8, 2);
            // At (5, 2), the percentage is capped at 999.99.
            modelBuilder.Property(x => x.PercentualeTFR).HasPrecision(5, 2);
        }
    }
}
