/*
 * Maps the day rows, which sit under two parents and over one child. Each row points to a
 * uniemensdipendenti row through IdUniemensdipendenti and to a uniemensmeseprec row through
 * IdUniemensmeseprec. Each row also owns uniemensgiornodettaglio rows keyed by IdUniemensGiorno.
 */
using Libreria.Model;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemensgiorno : IEntityTypeConfiguration<Libreria.Model.uniemensgiorno>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensgiorno> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.uniemensdipendenti)
                .WithMany(z => z.uniemensgiorno)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            // This second parent is independent of the first, held in its own key column.
            modelBuilder
                .HasOne(z => z.uniemensmeseprec)
                .WithMany(z => z.uniemensgiorno)
                .HasForeignKey(z => z.IdUniemensmeseprec);

            modelBuilder
                .HasMany(z => z.uniemensgiornodettaglio)
                .WithOne(z => z.uniemensgiorno)
                .HasForeignKey(z => z.IdUniemensGiorno);
        }
    }
}
