/*
 * Maps a tax-use row for EF Core to a tributi row through IdTributi, a deleghe row through
 * IdDelega, and a second tributi row through IdTributoProvenienza. It also maps a self-reference
 * to another tax-use row through IdUtilizzoProvenienza, and sets the decimal precision of Importo.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links each tax use to bridator tax, bridator payment form, and optionally to the tax and earlier use
    /// it came from.
    /// </summary>
    public  class tributiutilizzo : IEntityTypeConfiguration<Libreria.Model.tributiutilizzo>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.tributiutilizzo> modelBuilder)
        {
            modelBuilder.HasOne(z => z.tributi)
            .WithMany(z => z.tributiutilizzo)
            .HasForeignKey(z => z.IdTributi);
            modelBuilder.HasOne(z => z.deleghe)
            .WithMany(z => z.tributiutilizzo)
            .HasForeignKey(z => z.IdDelega);
            // This is the second link to the same principal type, so it needs its own navigation
            // pair on both ends to stay separate from the IdTributi relationship.
            modelBuilder.HasOne(z => z.tributi_IdTributoProvenienza)
            .WithMany(z => z.tributiutilizzo_IdTributoProvenienza)
            .HasForeignKey(z => z.IdTributoProvenienza);
            modelBuilder.HasOne(z => z.tributiutilizzo_IdUtilizzoProvenienza)
            .WithMany(z => z.tributiutilizzo_IdUtilizzoProvenienzas)
            .HasForeignKey(z => z.IdUtilizzoProvenienza);
            // This is the same self-reference as above, seen from the parent side, so both must
            // keep the same navigation pair and key for EF Core to treat them as one relationship.
            modelBuilder.HasMany(z => z.tributiutilizzo_IdUtilizzoProvenienzas)
            .WithOne(z => z.tributiutilizzo_IdUtilizzoProvenienza)
            .HasForeignKey(z => z.IdUtilizzoProvenienza);
            // Precision 9 and scale 2 allow at most 9,999,999.99.
            modelBuilder.Property(x => x.Importo).HasPrecision(9, 2);
            
        }
    }
}
