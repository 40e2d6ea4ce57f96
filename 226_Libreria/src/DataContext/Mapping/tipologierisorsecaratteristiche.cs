/*
 * Configures each row as a link between one resource type, through IdTipologiaRisorsa, and one
 * resource characteristic, through IdCaratteristicaRisorsa.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tipologierisorsecaratteristiche : IEntityTypeConfiguration<Model.tipologierisorsecaratteristiche>
    {
        public void Configure(EntityTypeBuilder<Model.tipologierisorsecaratteristiche> modelBuilder)
        {
            modelBuilder
            .HasOne(z => z.tipologierisorse)
            .WithMany(z => z.tipologierisorsecaratteristiche)
            .HasForeignKey(z => z.IdTipologiaRisorsa);

            // Each characteristic collects its rows in tipologierisorsecaratteristiche, so one
            // characteristic can be attached to many resource types.
            modelBuilder
             .HasOne(z => z.caratteristicherisorse)
             .WithMany(z => z.tipologierisorsecaratteristiche)
             .HasForeignKey(z => z.IdCaratteristicaRisorsa);
        }

    }
}
