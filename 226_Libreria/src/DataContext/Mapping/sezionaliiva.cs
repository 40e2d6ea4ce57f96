/*
 * Configures the relationships of the sezionaliiva entity. It has two distinct links to
 * causalicontabili and single links to centricosto, aziendeappaltocommessa and aziendecantieri,
 * each through its own foreign key property.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class sezionaliiva : IEntityTypeConfiguration<Model.sezionaliiva>
    {
        public void Configure(EntityTypeBuilder<Model.sezionaliiva> modelBuilder)
        {
            // Both causalicontabili links target the same entity type, so each pairs its own
            // reference, inverse collection and key explicitly; without that pairing EF Core
            // cannot tell which inverse belongs to which reference.
            modelBuilder.HasOne(z => z.causalicontabili_IdCausaleCorrispettivi)
                .WithMany(z => z.sezionaliiva_IdCausaleCorrispettivi)
                .HasForeignKey(z => z.IdCausaleCorrispettivi);

            modelBuilder.HasOne(z => z.causalicontabili_IdCausaleIncassoCorrispettivi)
                .WithMany(z => z.sezionaliiva_IdCausaleIncassoCorrispettivi)
                .HasForeignKey(z => z.IdCausaleIncassoCorrispettivi);

            modelBuilder.HasOne(z => z.centricosto)
                .WithMany(z => z.sezionaliiva)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasOne(z => z.aziendeappaltocommessa)
                .WithMany(z => z.sezionaliiva)
                .HasForeignKey(z => z.IdAppaltoCommessa);

            modelBuilder.HasOne(z => z.aziendecantieri)
                .WithMany(z => z.sezionaliiva)
                .HasForeignKey(z => z.IdCantiere);
        }
    }

}
