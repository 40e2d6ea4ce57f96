/*
 * Maps utfintercharge for Entity Framework Core, linking each row to one aziendesedi site through
 * IdSede and sizing four decimal columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class utfintercharge : IEntityTypeConfiguration<Libreria.Model.utfintercharge>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.utfintercharge> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendesedi)
                  .WithMany(z => z.utfintercharge)
                  .HasForeignKey(z => z.IdSede);

            // Sixteen digits with five decimals leave eleven integer digits for these three
            // columns.
            modelBuilder.Property(x => x.Quantita).HasPrecision(16, 5);
            modelBuilder.Property(x => x.LitriAnidri).HasPrecision(16, 5);
            modelBuilder.Property(x => x.LitriIdrati).HasPrecision(16, 5);
            // Volume keeps five decimals but only three integer digits, so 999.99999 is its
            // ceiling.
            modelBuilder.Property(x => x.Volume).HasPrecision(8, 5);
        }
    }
}
