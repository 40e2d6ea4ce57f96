/*
 * Maps contrassegni under one aziendesedi through IdSede, and as the parent of
 * contrassegnimovimenti through IdContrassegno.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contrassegni : IEntityTypeConfiguration<Libreria.Model.contrassegni>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contrassegni> modelBuilder)
    {
        modelBuilder.HasOne(z => z.aziendesedi).WithMany(z => z.contrassegni).HasForeignKey(z => z.IdSede);

        // contrassegnimovimenti declares this link from its side as well, so keep both in step.
        modelBuilder.HasMany(z => z.contrassegnimovimenti).WithOne(z => z.contrassegni).HasForeignKey(z => z.IdContrassegno);

    }
}
