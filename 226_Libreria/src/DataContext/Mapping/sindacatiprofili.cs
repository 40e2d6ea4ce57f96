using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a union profile, bridator owning union and the employment relationships that select it.
    /// </summary>
    public class sindacatiprofili : IEntityTypeConfiguration<Model.sindacatiprofili>
    {
        public void Configure(EntityTypeBuilder<Model.sindacatiprofili> modelBuilder)
        {
            modelBuilder.HasOne(z => z.sindacati)
                .WithMany(z => z.sindacatiprofili)
                .HasForeignKey(z => z.IdSindacato);

            modelBuilder.HasMany(z => z.rapportilavoro)
                .WithOne(z => z.sindacatiprofili)
                .HasForeignKey(z => z.IdProfiloSindacato);

            // Precision 5, scale 2 stores values up to 999.99 with two decimals.
            modelBuilder.Property(x => x.Valore).HasPrecision(5, 2);
        }
    }

}
