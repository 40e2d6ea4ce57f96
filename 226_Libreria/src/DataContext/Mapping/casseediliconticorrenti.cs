/*
 * Sets up the bank account entity as a child of a fund and as the parent of aziendeenti. As a
 * result, aziendeenti holds two separate references: one to the fund and one to a fund account.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class casseediliconticorrenti : IEntityTypeConfiguration<Libreria.Model.casseediliconticorrenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.casseediliconticorrenti> modelBuilder)
        {
            // Declares from the child side the same link that the fund mapping declares, so both
            // must name IdCassaEdile.
            modelBuilder.HasOne(z => z.casseedili)
                        .WithMany(z => z.casseediliconticorrenti)
                        .HasForeignKey(z => z.IdCassaEdile);

            modelBuilder.HasMany(z => z.aziendeenti)
                        .WithOne(z => z.casseediliconticorrenti)
                        .HasForeignKey(z => z.IdIbanCassaedile);
        }
    }
}
