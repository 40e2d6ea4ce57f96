/*
 * Links each frontespizio770 row to its company by IdAzienda and to a caaf row by IdCaf, both
 * one-to-many links declared from the dependent side.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class frontespizio770 : IEntityTypeConfiguration<Model.frontespizio770>
    {
        public void Configure(EntityTypeBuilder<Model.frontespizio770> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.frontespizio770).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.caaf).WithMany(z => z.frontespizio770).HasForeignKey(z => z.IdCaf);
        }
    }
}
