/*
 * Maps uniemenspaposizione for Entity Framework Core as the top of the position chain: each
 * position belongs to one aziendeenti row and owns many uniemenspadipendenti rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenspaposizione : IEntityTypeConfiguration<Libreria.Model.uniemenspaposizione>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenspaposizione> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeenti)
                .WithMany(z => z.uniemenspaposizione)
                .HasForeignKey(z => z.IdAziendeEnti);
            modelBuilder.HasMany(z => z.uniemenspadipendenti)
                .WithOne(z => z.uniemenspaposizione)
                .HasForeignKey(z => z.IdUniemenspaposizione);

            // Seven digits with two decimals cap RetribuzioneSubLex166 at 99999.99.
            modelBuilder.Property(x => x.RetribuzioneSubLex166).HasPrecision(7, 2);
        }
    }
}
