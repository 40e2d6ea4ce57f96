/*
 * Sets both sides of gpturni's place among the schedule entities. It belongs to one gpcodiciorario
 * through IdCodiciOrario and owns gprapportilavoro rows through IdGPTurni, matching the keys
 * declared in those entities' mappings.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gpturni : IEntityTypeConfiguration<Libreria.Model.gpturni> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gpturni> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.gpcodiciorario>(z => z.gpcodiciorario)
                 .WithMany(z => z.gpturni)
                 .HasForeignKey(z => z.IdCodiciOrario);

            modelBuilder.HasMany<Libreria.Model.gprapportilavoro>(z => z.gprapportilavoro)
                 .WithOne(z => z.gpturni)
                 .HasForeignKey(z => z.IdGPTurni);
        }
    }
}
