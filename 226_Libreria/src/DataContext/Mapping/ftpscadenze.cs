/*
 * Registers a configuration for ftpscadenze whose Configure is empty, so EF Core conventions
 * decide its mapping.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ftpscadenze : IEntityTypeConfiguration<Model.ftpscadenze>
    {
        public void Configure(EntityTypeBuilder<Model.ftpscadenze> modelBuilder)
        {
        }
    }
}
