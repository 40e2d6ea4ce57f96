/*
 * Registers an EF Core configuration for ftputility that adds nothing beyond the default
 * conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ftputility : IEntityTypeConfiguration<Model.ftputility>
    {
        public void Configure(EntityTypeBuilder<Model.ftputility> modelBuilder)
        {
        }
    }
}
