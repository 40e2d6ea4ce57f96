/*
 * Maps intrastat rows to an aziendeattivita parent through IdAttivita and to a primanota parent
 * through IdPrimaNota, and gives every amount, mass and unit column a whole-number decimal type.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class intrastat : IEntityTypeConfiguration<Libreria.Model.intrastat>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.intrastat> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeattivita)
                .WithMany(z => z.intrastat)
                .HasForeignKey(z => z.IdAttivita);

            modelBuilder.HasOne(z => z.primanota)
                .WithMany(z => z.intrastat)
                .HasForeignKey(z => z.IdPrimaNota);

            // Scale 0 keeps no decimal places, so amounts are whole units, and precision 13 allows
            // values up to 9999999999999.
            modelBuilder.Property(x => x.AmmontareOperazione)
                .HasPrecision(13, 0);

            modelBuilder.Property(x => x.AmmontareOperazioneValuta)
                .HasPrecision(13, 0);

            // Mass and supplementary units get ten digits, so at most 9999999999.
            modelBuilder.Property(x => x.MassaNetta)
                .HasPrecision(10, 0);

            modelBuilder.Property(x => x.UnitaSupplementari)
                .HasPrecision(10, 0);

            modelBuilder.Property(x => x.ValoreStatistico)
                .HasPrecision(13, 0);

        }
    }
}
