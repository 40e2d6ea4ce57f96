/*
 * Sets up the minimums entity as a child of a fund through IdCassaEdile and sets the precision of
 * its two decimal columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class casseediliminimi : IEntityTypeConfiguration<Libreria.Model.casseediliminimi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.casseediliminimi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.casseedili)
                        .WithMany(z => z.casseediliminimi)
                        .HasForeignKey(z => z.IdCassaEdile);

            // The largest storable value is 99.99.
            modelBuilder.Property(x => x.MinimoConvenzionale).HasPrecision(4, 2);
            // Seven digits with two decimals allow values up to 99999.99.
            modelBuilder.Property(x => x.ContributoPrevedi).HasPrecision(7, 2);
        }
    }
}
