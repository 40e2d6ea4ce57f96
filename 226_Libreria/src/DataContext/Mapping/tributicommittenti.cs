/*
 * Links each tributicommittenti row to one cedolinicommittenti row through IdCedoliniCommittenti,
 * and gives its two amount columns precision 8 with scale 2.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tributicommittenti : IEntityTypeConfiguration<Model.tributicommittenti>
    {
        public void Configure(EntityTypeBuilder<Model.tributicommittenti> modelBuilder)
        {
            modelBuilder
            .HasOne(z => z.cedolinicommittenti)
            .WithMany(z => z.tributicommittenti)
            .HasForeignKey(z => z.IdCedoliniCommittenti);

            // Precision 8 with scale 2 leaves six digits before the point, so the largest value is
            // 999999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ValoreCollegato).HasPrecision(8, 2);
        }

    }
}
