/*
 * Declares that a segnalibrifiltri row owns a collection of segnalibrifiltritabelle rows. Each
 * child points back through IdSegnalibriFiltri.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class segnalibrifiltri : IEntityTypeConfiguration<Libreria.Model.segnalibrifiltri>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.segnalibrifiltri> modelBuilder)
        {
            // The same link is also configured in the segnalibrifiltritabelle mapping with the
            // same key. The two must be kept in step.
            modelBuilder.HasMany(z => z.segnalibrifiltritabelle)
                    .WithOne(z => z.segnalibrifiltri)
                    .HasForeignKey(z => z.IdSegnalibriFiltri);
        }
    }
}
