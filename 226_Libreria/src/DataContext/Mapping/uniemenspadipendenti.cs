/*
 * Maps uniemenspadipendenti for Entity Framework Core as the middle of a chain: each row belongs
 * to one uniemenspaposizione row and owns many pay rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenspadipendenti : IEntityTypeConfiguration<Libreria.Model.uniemenspadipendenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenspadipendenti> modelBuilder)
        {
            // The position mapping configures this same link, with matching navigations and key.
            modelBuilder.HasOne(z => z.uniemenspaposizione)
                .WithMany(z => z.uniemenspadipendenti)
                .HasForeignKey(z => z.IdUniemenspaposizione);
            modelBuilder.HasMany(z => z.uniemenspadipendentiretribuzione)
                .WithOne(z => z.uniemenspadipendenti)
                .HasForeignKey(z => z.IdUniemenspadipendenti);
        }
    }
}
