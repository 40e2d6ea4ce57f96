/*
 * Sets only the many-to-one link from uniemenscig to uniemensdipendenti through
 * IdUniemensdipendenti. All other columns follow EF Core conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public  class uniemenscig : IEntityTypeConfiguration<Libreria.Model.uniemenscig>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.uniemenscig> modelBuilder)
        {
            modelBuilder.HasOne(z => z.uniemensdipendenti)
            .WithMany(z => z.uniemenscig)
            .HasForeignKey(z => z.IdUniemensdipendenti);
            
        }
    }
}
