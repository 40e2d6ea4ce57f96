/*
 * Ties each anagraficastorico row to one anagrafica through IdAnagrafica, which gives anagrafica a
 * collection of these rows. No column settings are made here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anagraficastorico : IEntityTypeConfiguration<Libreria.Model.anagraficastorico>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficastorico> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
                .WithMany(z => z.anagraficastorico)
                .HasForeignKey(z => z.IdAnagrafica);

        }
    }
}
