/*
 * Registers a configuration for accessi with an empty Configure body, so EF Core conventions
 * define the mapping.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class accessi : IEntityTypeConfiguration<Libreria.Model.accessi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.accessi> modelBuilder)
        {
        }
    }
}
