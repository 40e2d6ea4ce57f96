/*
 * Makes each studioedilizia row a child of two parents: a studioprofessionisti row through
 * IdStudioProfessionista and a casseedili row through IdCassaEdile.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class studioedilizia : IEntityTypeConfiguration<Libreria.Model.studioedilizia>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.studioedilizia> modelBuilder)
    {
        // Mirrors the HasMany over studioedilizia in the studioprofessionisti mapping, so a change
        // here must be made there too.
        modelBuilder
           .HasOne(z => z.studioprofessionisti)
           .WithMany(z => z.studioedilizia)
           .HasForeignKey(z => z.IdStudioProfessionista);

        modelBuilder
           .HasOne(z => z.casseedili)
           .WithMany(z => z.studioedilizia)
           .HasForeignKey(z => z.IdCassaEdile);
    }
}
