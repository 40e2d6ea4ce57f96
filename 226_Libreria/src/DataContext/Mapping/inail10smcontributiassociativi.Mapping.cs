/*
 * Maps inail10smcontributiassociativi rows to one aziendeinailcontributi parent through
 * IdInailContributi and fixes four amount columns at decimal(9,2).
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;


namespace Libreria.DataContext.Mapping
{
    public class inail10smcontributiassociativi : IEntityTypeConfiguration<Libreria.Model.inail10smcontributiassociativi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.inail10smcontributiassociativi> modelBuilder)
        {
            // The parent's inverse collection is named inail10smcontributiassociativi, so renaming
            // it means changing this lambda too.
            modelBuilder.HasOne(z => z.aziendeinailcontributi)
                .WithMany(z => z.inail10smcontributiassociativi)
                .HasForeignKey(z => z.IdInailContributi);

            // Scale 2 keeps cents and precision 9 caps each amount at 9999999.99.
            modelBuilder.Property(x => x.ImportoRegolazione)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.ImportoAnticipato)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.NettoRegolazione)
                .HasPrecision(9, 2);

            modelBuilder.Property(x => x.ImportoRata)
                .HasPrecision(9, 2);

        }
    }
}
