/*
 * Maps uniemenspadipendentiretribuzione for Entity Framework Core: each pay row belongs to one
 * uniemenspadipendenti row and owns many event rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenspadipendentiretribuzione : IEntityTypeConfiguration<Libreria.Model.uniemenspadipendentiretribuzione>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenspadipendentiretribuzione> modelBuilder)
        {
            // The employee mapping configures this link from its end as well, so a change to the
            // key or navigations here must be made there too.
            modelBuilder.HasOne(z => z.uniemenspadipendenti)
                .WithMany(z => z.uniemenspadipendentiretribuzione)
                .HasForeignKey(z => z.IdUniemenspadipendenti);
            // Events hang off a pay row; the event mapping declares this same link from bridator side.
            modelBuilder.HasMany(z => z.uniemenspadipendentiretribuzioneeventi)
                .WithOne(z => z.uniemenspadipendentiretribuzione)
                .HasForeignKey(z => z.IdUniemenspadipendentiretribuzione);
        }
    }
}
