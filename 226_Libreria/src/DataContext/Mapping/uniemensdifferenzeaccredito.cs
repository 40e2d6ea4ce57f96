/*
 * Sets only the link from uniemensdifferenzeaccredito to uniemensdipendenti through
 * IdUniemensDipendenti. Columns and keys otherwise follow EF Core conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public  class uniemensdifferenzeaccredito : IEntityTypeConfiguration<Libreria.Model.uniemensdifferenzeaccredito>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensdifferenzeaccredito> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
            .WithMany(z => z.uniemensdifferenzeaccredito)
            .HasForeignKey(z => z.IdUniemensDipendenti);
            
        }
    }
}
