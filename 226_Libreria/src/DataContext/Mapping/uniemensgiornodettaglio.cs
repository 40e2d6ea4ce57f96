/*
 * Maps the day-detail rows to their single uniemensgiorno parent through IdUniemensGiorno. The
 * parent's configuration names the same key from the other side, so both declarations describe one
 * relationship.
 */
using Libreria.Model;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemensgiornodettaglio : IEntityTypeConfiguration<Libreria.Model.uniemensgiornodettaglio>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensgiornodettaglio> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.uniemensgiorno)
                .WithMany(z => z.uniemensgiornodettaglio)
                .HasForeignKey(z => z.IdUniemensGiorno);
        }
    }
}
