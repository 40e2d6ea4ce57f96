/*
 * Adds an EF Core configuration for ftpnews with no settings, leaving its mapping to conventions.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ftpnews : IEntityTypeConfiguration<Model.ftpnews>
    {
        public void Configure(EntityTypeBuilder<Model.ftpnews> modelBuilder)
        {
        }
    }
}
