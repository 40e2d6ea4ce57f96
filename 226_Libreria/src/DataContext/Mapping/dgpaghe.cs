/*
 * Configures dgpaghe with one relationship: ElementoScatti is the foreign key to
 * elementiretributivi, whose dgpaghe collection lists the rows referencing each element.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class dgpaghe : IEntityTypeConfiguration<Libreria.Model.dgpaghe>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.dgpaghe> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.elementiretributivi)
                .WithMany(z => z.dgpaghe)
                .HasForeignKey(z => z.ElementoScatti);
        }
    }
}
