/*
 * Ties each anagraficaredditi row to one anagrafica through IdAnagrafica, which gives anagrafica a
 * collection of these rows. No column settings are made here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anagraficaredditi : IEntityTypeConfiguration<Libreria.Model.anagraficaredditi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficaredditi> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
                .WithMany(z => z.anagraficaredditi)
                .HasForeignKey(z => z.IdAnagrafica);

        }
    }
}
