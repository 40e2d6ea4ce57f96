/*
 * Configures how Entity Framework Core maps the contributions entity. Each row belongs to one
 * position through IdInailPosizioni and owns associative contribution rows keyed by
 * IdInailContributi. Its rate and amount columns get fixed decimal sizes.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeinailcontributi : IEntityTypeConfiguration<Libreria.Model.aziendeinailcontributi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeinailcontributi> modelBuilder)
        {
            // Parent aziendeinailcontributi 1,1 --> 0,N aziendeinailposizioni (aziendeinailcontributi_posizioni)
            modelBuilder.HasOne(z => z.aziendeinailposizioni).WithMany(z => z.aziendeinailcontributi).HasForeignKey(z => z.IdInailPosizioni);

            // Many to many aziendeinailcontributi 0,N --> 0,N inail10smcontributiassociativi (inail10smcontributiassociativi_aziendeinailcontributi)
            modelBuilder.HasMany(z => z.inail10smcontributiassociativi).WithOne(z => z.aziendeinailcontributi).HasForeignKey(z => z.IdInailContributi);

            // Precision 4 with scale 2 leaves two integer digits, so Aliquota holds at most 99.99.
            modelBuilder.Property(x => x.Aliquota).HasPrecision(4, 2);
            modelBuilder.Property(x => x.ImportoMinimo).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImportoMassimo).HasPrecision(6, 2);
            // These two amounts get one more integer digit than the limits above, so they reach
            // 99999.99 against 9999.99.
            modelBuilder.Property(x => x.QuotaFissa).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoAnticipato).HasPrecision(7, 2);
        }
    }
}
