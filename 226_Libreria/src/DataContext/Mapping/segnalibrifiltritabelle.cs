/*
 * Links each segnalibrifiltritabelle row to one parent segnalibrifiltri row. This is the inverse
 * side of the one-to-many set up in the segnalibrifiltri mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class segnalibrifiltritabelle : IEntityTypeConfiguration<Libreria.Model.segnalibrifiltritabelle>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.segnalibrifiltritabelle> modelBuilder)
        {
            // Both mappings name IdSegnalibriFiltri as the key. Changing it in only one place
            // would leave them describing different relationships.
            modelBuilder.HasOne(z => z.segnalibrifiltri)
                    .WithMany(z => z.segnalibrifiltritabelle)
                    .HasForeignKey(z => z.IdSegnalibriFiltri);

        }
    }
}
