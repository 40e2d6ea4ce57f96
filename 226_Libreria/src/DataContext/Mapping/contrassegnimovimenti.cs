/*
 * Maps contrassegnimovimenti as children of contrassegni through IdContrassegno. This is the
 * inverse of the HasMany declared for contrassegni, so both must name the same navigations and
 * key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contrassegnimovimenti : IEntityTypeConfiguration<Libreria.Model.contrassegnimovimenti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contrassegnimovimenti> modelBuilder)
    {
        modelBuilder.HasOne(z => z.contrassegni).WithMany(z => z.contrassegnimovimenti).HasForeignKey(z => z.IdContrassegno);

    }
}
