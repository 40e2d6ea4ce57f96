/*
 * Places each pension fund profile between its fund and the rapportilavoro rows that point to it,
 * and sets the precision of its rates and amounts.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class fondipensioneprofili : IEntityTypeConfiguration<Model.fondipensioneprofili>
    {
        public void Configure(EntityTypeBuilder<Model.fondipensioneprofili> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.fondipensione)
                .WithMany(z => z.fondipensioneprofili)
                .HasForeignKey(z => z.IdFondiPensione);

            // rapportilavoro rows point at a profile through IdProfiloFondo; the profile in turn
            // points at its fund through IdFondiPensione.
            modelBuilder
                .HasMany(z => z.rapportilavoro)
                .WithOne(z => z.fondipensioneprofili)
                .HasForeignKey(z => z.IdProfiloFondo);

            // PercentualeTfr and PercentualeSolidarieta are (5, 2) and can reach 100.00, while the
            // company and employee rates stop at 99.99.
            modelBuilder.Property(x => x.PercentualeTfr).HasPrecision(5, 2);
            modelBuilder.Property(x => x.PercentualeAzienda).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeDipendente).HasPrecision(4, 2);
            modelBuilder.Property(x => x.ImportoAzienda).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImportoDipendente).HasPrecision(5, 2);
            modelBuilder.Property(x => x.MassimaleMensile).HasPrecision(7, 2);
            modelBuilder.Property(x => x.PercentualeSolidarieta).HasPrecision(5, 2);
            modelBuilder.Property(x => x.ImportoIscrizione).HasPrecision(5, 2);
            modelBuilder.Property(x => x.ImportoIscrizioneDipendente).HasPrecision(5, 2);
        }
    }
}
