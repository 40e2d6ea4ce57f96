/*
 * Configures, from the child side, the relationship that the acciseregistri mapping declares from
 * the parent side. Both name IdAcciseRegistro, so they describe one relationship.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class acciseregistrianno : IEntityTypeConfiguration<Libreria.Model.acciseregistrianno>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.acciseregistrianno> modelBuilder)
        {
            modelBuilder.HasOne(z => z.acciseregistri).WithMany(z => z.acciseregistrianno).HasForeignKey(z => z.IdAcciseRegistro);
        }
    }
}
