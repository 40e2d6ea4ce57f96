/*
 * Maps uniemenspadipendentiretribuzioneeventi for Entity Framework Core, giving each event row one
 * parent pay row through IdUniemenspadipendentiretribuzione.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenspadipendentiretribuzioneeventi : IEntityTypeConfiguration<Libreria.Model.uniemenspadipendentiretribuzioneeventi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenspadipendentiretribuzioneeventi> modelBuilder)
        {
            // Mirrors the HasMany in the pay-row mapping; both ends must keep these navigations
            // and this key so EF Core sees one relationship.
            modelBuilder.HasOne(z => z.uniemenspadipendentiretribuzione)
                .WithMany(z => z.uniemenspadipendentiretribuzioneeventi)
                .HasForeignKey(z => z.IdUniemenspadipendentiretribuzione);
        }
    }
}
