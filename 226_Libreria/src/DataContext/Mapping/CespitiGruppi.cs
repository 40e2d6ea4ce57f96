/*
 * Tells EF Core to map cespitigruppi as a tree, where IdParent points at another row of the same
 * table. IdVoce ties each group to a cespitivoci row.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cespitigruppi : IEntityTypeConfiguration<Libreria.Model.cespitigruppi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cespitigruppi> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.cespitigruppi_IdParent)
                .WithMany(z => z.cespitigruppi_IdParents)
                .HasForeignKey(z => z.IdParent);

            modelBuilder
                .HasOne(z => z.cespitivoci)
                .WithMany(z => z.cespitigruppi)
                .HasForeignKey(z => z.IdVoce);

            // This repeats the parent link above from the children's side, with the same two
            // navigations and key IdParent, so both calls describe one relationship.
            modelBuilder
                .HasMany(z => z.cespitigruppi_IdParents)
                .WithOne(z => z.cespitigruppi_IdParent)
                .HasForeignKey(z => z.IdParent);
        }
    }
}
