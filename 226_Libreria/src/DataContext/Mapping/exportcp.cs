/*
 * Registers an EF Core configuration for exportcp that changes nothing, leaving the entity to
 * default conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class exportcp : IEntityTypeConfiguration<Model.exportcp>
    {
        public void Configure(EntityTypeBuilder<Model.exportcp> modelBuilder)
        {
        }
    }
}
