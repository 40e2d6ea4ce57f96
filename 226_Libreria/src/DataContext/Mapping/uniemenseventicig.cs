/*
 * Maps the event rows. Each belongs to one uniemensdipendenti row through IdUniemensdipendenti,
 * matching the declaration on the employee side.
 */
using Libreria.Model;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class uniemenseventicig : IEntityTypeConfiguration<Libreria.Model.uniemenseventicig>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenseventicig> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.uniemensdipendenti)
                .WithMany(z => z.uniemenseventicig)
                .HasForeignKey(z => z.IdUniemensdipendenti);

            // ImpAnf and TrattPens use (5,2), so neither can exceed 999.99. That is narrower than
            // the (7,2) used for most employee-level amounts.
            modelBuilder
                .Property(x => x.ImpAnf)
                .HasPrecision(5, 2);

            modelBuilder
                .Property(x => x.TrattPens)
                .HasPrecision(5, 2);
        }
    }
}
