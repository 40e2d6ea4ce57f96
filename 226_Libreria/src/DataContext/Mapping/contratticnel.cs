/*
 * Makes Codice the primary key of contratticnel in place of a conventional Id, so Codice must be
 * unique and non-null.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contratticnel : IEntityTypeConfiguration<Libreria.Model.contratticnel>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contratticnel> modelBuilder)
    {
        modelBuilder.HasKey(z => z.Codice);
    }
}
