/*
 * Registers a configuration for account with an empty Configure body, so EF Core conventions
 * define the mapping.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class account : IEntityTypeConfiguration<Libreria.Model.account>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.account> modelBuilder)
        {
        }
    }
}
