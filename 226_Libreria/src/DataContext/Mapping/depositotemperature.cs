/*
 * Configures the depositotemperature entity: each row belongs to one deposito and one tecnici row
 * through two foreign keys, and Temperatura gets a fixed decimal precision.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class depositotemperature : IEntityTypeConfiguration<Libreria.Model.depositotemperature>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.depositotemperature> modelBuilder)
        {
            modelBuilder
                  .HasOne(z => z.deposito)
                  .WithMany(z => z.depositotemperature)
                  .HasForeignKey(z => z.IdDeposito);

            modelBuilder
                .HasOne(z => z.tecnici)
                .WithMany(z => z.depositotemperature)
                .HasForeignKey(z => z.IdTecnicoFirma);

            // Precision 4 with scale 2 leaves two integer digits, so the column holds values from
            // -99.99 to 99.99; a value such as 105.5 would not fit.
            modelBuilder
                .Property(x => x.Temperatura)
                .HasPrecision(4, 2);

        }
    }
}
