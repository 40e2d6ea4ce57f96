/*
 * Ties each frontespiziocu row to the aziende row named by IdAzienda, giving each company a
 * frontespiziocu collection.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class frontespiziocu : IEntityTypeConfiguration<Model.frontespiziocu>
    {
        public void Configure(EntityTypeBuilder<Model.frontespiziocu> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.frontespiziocu).HasForeignKey(z => z.IdAzienda);
        }
    }
}
