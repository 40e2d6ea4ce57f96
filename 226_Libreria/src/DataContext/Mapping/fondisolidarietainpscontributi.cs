/*
 * Maps each contribution row to its solidarity fund by IdFondo and stores its four percentages
 * with tight precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class fondisolidarietainpscontributi : IEntityTypeConfiguration<Model.fondisolidarietainpscontributi>
    {
        public void Configure(EntityTypeBuilder<Model.fondisolidarietainpscontributi> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.fondisolidarietainps)
                .WithMany(z => z.fondisolidarietainpscontributi)
                .HasForeignKey(z => z.IdFondo);

            // (3, 2) leaves one integer digit, so each PercentualeN ranges up to 9.99: 1.50 fits
            // but 10.00 does not.
            modelBuilder.Property(x => x.Percentuale1).HasPrecision(3, 2);
            modelBuilder.Property(x => x.Percentuale2).HasPrecision(3, 2);
            modelBuilder.Property(x => x.Percentuale3).HasPrecision(3, 2);
            modelBuilder.Property(x => x.Percentuale4).HasPrecision(3, 2);
        }
    }
}
