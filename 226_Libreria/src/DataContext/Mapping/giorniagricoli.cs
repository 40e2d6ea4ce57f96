/*
 * Links each giorniagricoli row to one rapportilavorovarianti row and sets decimal sizes for its
 * hours and amount columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class giorniagricoli : IEntityTypeConfiguration<Libreria.Model.giorniagricoli> {
        public void Configure(EntityTypeBuilder<Libreria.Model.giorniagricoli> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.rapportilavorovarianti>(z => z.rapportilavorovarianti)
                 .WithMany(z => z.giorniagricoli)
                 .HasForeignKey(z => z.IdRapportoLavoroVarianti);

            // Precision 5 with scale 2 allows up to 999.99 hours, and Importo at (6, 2) allows up
            // to 9999.99.
            modelBuilder.Property(x => x.Ore).HasPrecision(5, 2);
            modelBuilder.Property(x => x.OreStraordinarie).HasPrecision(5, 2);
            modelBuilder.Property(x => x.Importo).HasPrecision(6, 2);
        }
    }
}
