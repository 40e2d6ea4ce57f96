/*
 * Maps servizireparti with three parent links: strutturericettive, reparti, and articoli, the last
 * reached through IdServizio. It also fixes five price columns to the same decimal precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class servizireparti : IEntityTypeConfiguration<Libreria.Model.servizireparti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.servizireparti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.strutturericettive)
                    .WithMany(z => z.servizireparti)
                    .HasForeignKey(z => z.IdStrutturaRicettiva);

            modelBuilder.HasOne(z => z.reparti)
                    .WithMany(z => z.servizireparti)
                    .HasForeignKey(z => z.IdReparto);

            // IdServizio points at articoli, as in the serviziquote mapping. The key name does not
            // follow from the type name, so it is stated here.
            modelBuilder.HasOne(z => z.articoli)
                    .WithMany(z => z.servizireparti)
                    .HasForeignKey(z => z.IdServizio);

            // Precision 7 with scale 2 gives five integer digits, so the largest storable price is
            // 99999.99. Prezzo1 through Prezzo4 below use the same setting.
            modelBuilder.Property(x => x.Prezzo)
                .HasPrecision(7, 2);

            modelBuilder.Property(x => x.Prezzo1)
                .HasPrecision(7, 2);

            modelBuilder.Property(x => x.Prezzo2)
                .HasPrecision(7, 2);

            modelBuilder.Property(x => x.Prezzo3)
                .HasPrecision(7, 2);

            modelBuilder.Property(x => x.Prezzo4)
                .HasPrecision(7, 2);
        }
    }
}
