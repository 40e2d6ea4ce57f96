/*
 * Registers a configuration for abilitazionistampe whose Configure body is empty, so EF Core
 * conventions define the entity's mapping.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class abilitazionistampe : IEntityTypeConfiguration<Libreria.Model.abilitazionistampe>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.abilitazionistampe> modelBuilder)
        {
        }
    }
}
