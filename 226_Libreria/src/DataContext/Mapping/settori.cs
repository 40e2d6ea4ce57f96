/*
 * Makes settori the parent of three collections: settoricontributi, qualifiche and contratti. Each
 * child table links back through its own IdSettore column.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class settori : IEntityTypeConfiguration<Libreria.Model.settori>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.settori> modelBuilder)
        {
            // Each HasMany names the child's inverse navigation settori. Without it, EF could
            // create a second, unrelated relationship for that navigation.
            modelBuilder.HasMany(z => z.settoricontributi)
                    .WithOne(z => z.settori)
                    .HasForeignKey(z => z.IdSettore);

            modelBuilder.HasMany(z => z.qualifiche)
                    .WithOne(z => z.settori)
                    .HasForeignKey(z => z.IdSettore);

            modelBuilder.HasMany(z => z.contratti)
                    .WithOne(z => z.settori)
                    .HasForeignKey(z => z.IdSettore);
        }
    }
}
