/*
 * Attaches each giustificativiassenze row to three parents, rapportilavoro, presenzecodici and
 * cedolinieventi, each through its own key, and sizes its hours column.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class giustificativiassenze : IEntityTypeConfiguration<Libreria.Model.giustificativiassenze> {
        public void Configure(EntityTypeBuilder<Libreria.Model.giustificativiassenze> modelBuilder) {
            // Each WithMany here binds to a collection named giustificativiassenze on the parent
            // entity.
            modelBuilder.HasOne<Libreria.Model.rapportilavoro>(z => z.rapportilavoro)
                 .WithMany(z => z.giustificativiassenze)
                 .HasForeignKey(z => z.IdRapportiLavoro);

            modelBuilder.HasOne<Libreria.Model.presenzecodici>(z => z.presenzecodici)
                 .WithMany(z => z.giustificativiassenze)
                 .HasForeignKey(z => z.IdPresenzeCodici);

            modelBuilder.HasOne<Libreria.Model.cedolinieventi>(z => z.cedolinieventi)
                 .WithMany(z => z.giustificativiassenze)
                 .HasForeignKey(z => z.IdCedoliniEventi);

            // Precision 4 with scale 2 caps Ore at 99.99, so a value such as 100.5 falls outside
            // the column's range.
            modelBuilder.Property(x => x.Ore).HasPrecision(4, 2);
        }
    }
}
