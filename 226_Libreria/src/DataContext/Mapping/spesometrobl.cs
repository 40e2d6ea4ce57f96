/*
 * Configures the bl detail record of a spesometro report. It links the record to its parent report
 * and to a clifor row, and fixes every amount and tax column at precision 11, scale 0.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class spesometrobl : IEntityTypeConfiguration<Model.spesometrobl>
    {
        public void Configure(EntityTypeBuilder<Model.spesometrobl> modelBuilder)
        {
            modelBuilder.HasOne(z => z.spesometro)
                .WithMany(z => z.spesometrobl)
                .HasForeignKey(z => z.IdSpesometro);

            // WithMany names the spesometrobl collection, so Model.clifor must expose a collection
            // with that name.
            modelBuilder.HasOne(z => z.clifor)
                .WithMany(z => z.spesometrobl)
                .HasForeignKey(z => z.IdClifor);

            // Scale 0 means these columns hold whole units only, with no fractional digits.
            // Precision 11 caps the magnitude at 99,999,999,999.
            modelBuilder.Property(x => x.AttiveImporto).HasPrecision(11, 0);
            modelBuilder.Property(x => x.AttiveImposta).HasPrecision(11, 0);
            modelBuilder.Property(x => x.AttiveCessioneImporto).HasPrecision(11, 0);
            modelBuilder.Property(x => x.AttivePrestazioniImporto).HasPrecision(11, 0);
            modelBuilder.Property(x => x.AttiveNoteImporto).HasPrecision(11, 0);
            modelBuilder.Property(x => x.AttiveNoteImposta).HasPrecision(11, 0);
            modelBuilder.Property(x => x.PassiveImporto).HasPrecision(11, 0);
            modelBuilder.Property(x => x.PassiveImposta).HasPrecision(11, 0);
            modelBuilder.Property(x => x.PassiveNonSoggettoIva).HasPrecision(11, 0);
            modelBuilder.Property(x => x.PassiveNoteImporto).HasPrecision(11, 0);
            modelBuilder.Property(x => x.PassiveNoteImposta).HasPrecision(11, 0);
        }
    }

}
