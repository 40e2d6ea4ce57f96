/*
 * Registers an empty EF Core configuration for formule, so only default conventions shape that
 * entity.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class formule : IEntityTypeConfiguration<Model.formule>
    {
        public void Configure(EntityTypeBuilder<Model.formule> modelBuilder)
        {
        }
    }
}
