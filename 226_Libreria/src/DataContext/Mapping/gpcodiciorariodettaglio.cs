/*
 * Gives each gpcodiciorariodettaglio row two parents. Its gpcodiciorario header is reached through
 * IdGpCodiciOrario, the same link that the header's mapping declares, and its presenzecodici row
 * through IdPresenzeCodici.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gpcodiciorariodettaglio : IEntityTypeConfiguration<Libreria.Model.gpcodiciorariodettaglio> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gpcodiciorariodettaglio> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.gpcodiciorario>(z => z.gpcodiciorario)
                 .WithMany(z => z.gpcodiciorariodettaglio)
                 .HasForeignKey(z => z.IdGpCodiciOrario);

            // presenzecodici must expose a gpcodiciorariodettaglio collection for WithMany to bind
            // to.
            modelBuilder.HasOne<Libreria.Model.presenzecodici>(z => z.presenzecodici)
                 .WithMany(z => z.gpcodiciorariodettaglio)
                 .HasForeignKey(z => z.IdPresenzeCodici);
        }
    }
}
