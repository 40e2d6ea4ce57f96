/*
 * Maps a room type within a contract season. Each row belongs to one season and one resource type,
 * and it owns the price and booking detail rows that refer back to it by IdCtrHotelTipologie.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ctrhoteltipologie : IEntityTypeConfiguration<Model.ctrhoteltipologie>
    {
        public void Configure(EntityTypeBuilder<Model.ctrhoteltipologie> modelBuilder)
        {

            // Mirrors the season-side declaration in the ctrhotelstagioni configuration, and both
            // must name the same navigations and key.
            modelBuilder.HasOne(z => z.ctrhotelstagioni)
               .WithMany(z => z.ctrhoteltipologie)
               .HasForeignKey(z => z.IdCtrHotelStagioni);

            modelBuilder.HasOne(z => z.tipologierisorse)
           .WithMany(z => z.ctrhoteltipologie)
           .HasForeignKey(z => z.IdTipologieRisorse);

            modelBuilder.HasMany(z => z.ctrhotelprezzi)
               .WithOne(z => z.ctrhoteltipologie)
               .HasForeignKey(z => z.IdCtrHotelTipologie);

            modelBuilder.HasMany(z => z.prenotazionidettaglio)
              .WithOne(z => z.ctrhoteltipologie)
              .HasForeignKey(z => z.IdCtrHotelTipologie);

        }
    }
}
