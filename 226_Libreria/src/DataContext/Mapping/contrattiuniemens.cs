/*
 * Sets Codice as the primary key of contrattiuniemens, replacing convention-based key discovery,
 * so each row needs a distinct, non-null Codice.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contrattiuniemens : IEntityTypeConfiguration<Libreria.Model.contrattiuniemens>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contrattiuniemens> modelBuilder)
    {
        modelBuilder.HasKey(z => z.Codice);
    }
}
