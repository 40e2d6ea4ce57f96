/*
 * Maps the hotel contract season entity as a hub. It hangs under a contract reference and a
 * cancellation policy, and it owns six kinds of child rows, each pointing back through its own
 * season key. The discount and room-type configurations declare their side of the same links with
 * matching navigations and key, so a change here must be made there too.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ctrhotelstagioni : IEntityTypeConfiguration<Model.ctrhotelstagioni>
    {
        public void Configure(EntityTypeBuilder<Model.ctrhotelstagioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotelriferimenti)
                .WithMany(z => z.ctrhotelstagioni)
                .HasForeignKey(z => z.IdCtrHotelRiferimenti);

            modelBuilder.HasOne(z => z.cancellationpolicy)
              .WithMany(z => z.ctrhotelstagioni)
              .HasForeignKey(z => z.IdCancellationPolicy);

            modelBuilder.HasMany(z => z.ctrhoteldate)
               .WithOne(z => z.ctrhotelstagioni)
               .HasForeignKey(z => z.IdCtrHotelStagioni);

            modelBuilder.HasMany(z => z.ctrhoteltipologie)
               .WithOne(z => z.ctrhotelstagioni)
               .HasForeignKey(z => z.IdCtrHotelStagioni);

            modelBuilder.HasMany(z => z.ctrhotelsconti)
               .WithOne(z => z.ctrhotelstagioni)
               .HasForeignKey(z => z.IdCtrHotelStagioni);

            modelBuilder.HasMany(z => z.ctrhoteladdebiti)
              .WithOne(z => z.ctrhotelstagioni)
              .HasForeignKey(z => z.IdCtrHotelStagioni);

            // This key and the next are spelled IdCtrhotelStagioni with a lowercase h, and the
            // lambda must keep the model property's exact spelling.
            modelBuilder.HasMany(z => z.ctrhotelprezzipda)
             .WithOne(z => z.ctrhotelstagioni)
             .HasForeignKey(z => z.IdCtrhotelStagioni);

            modelBuilder.HasMany(z => z.ctrhotelprezziservizi)
             .WithOne(z => z.ctrhotelstagioni)
             .HasForeignKey(z => z.IdCtrhotelStagioni);

        }
    }
}
