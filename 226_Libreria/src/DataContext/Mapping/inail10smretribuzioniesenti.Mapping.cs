/*
 * Sets only one relationship for inail10smretribuzioniesenti: each row belongs to one inail10sm
 * parent through IdInail10sm, listed in its inail10smretribuzioniesenti collection; no column
 * precision is set.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class inail10smretribuzioniesenti : IEntityTypeConfiguration<Libreria.Model.inail10smretribuzioniesenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.inail10smretribuzioniesenti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.inail10sm)
                .WithMany(z => z.inail10smretribuzioniesenti)
                .HasForeignKey(z => z.IdInail10sm);

        }
    }
}
