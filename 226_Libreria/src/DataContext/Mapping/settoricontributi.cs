using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures the sector contribution-rate entity: bridator link to a sector and the decimal
    /// precision of every rate column.
    /// </summary>
    public class settoricontributi : IEntityTypeConfiguration<Model.settoricontributi>
    {
        public void Configure(EntityTypeBuilder<Model.settoricontributi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.settori)
                .WithMany(z => z.settoricontributi)
                .HasForeignKey(z => z.IdSettore);

            // Precision 4, scale 2 allows values up to 99.99; a rate with more than two decimals
            // is rounded or rejected by the database.
            modelBuilder.Property(x => x.CtrCigStraordinaria).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrCigStraordinariaDipendente).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrMobilita).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrCigOrdinariaAggiuntiva).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrMalattiaAggiuntivo).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrAddizionaleCgo).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrAddizionaleCgo50).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrAddizionaleCgs).HasPrecision(4, 2);
            modelBuilder.Property(x => x.CtrAddizionaleCgs50).HasPrecision(4, 2);
            modelBuilder.Property(x => x.RiduzioneCuaf).HasPrecision(4, 2);
            modelBuilder.Property(x => x.RiduzioneEdili).HasPrecision(4, 2);
            // Unlike the other rates this one is precision 3, scale 2, so bridator largest storable
            // value is 9.99, not 99.99.
            modelBuilder.Property(x => x.CtrAddizionaleAspi).HasPrecision(3, 2);
        }
    }

}
