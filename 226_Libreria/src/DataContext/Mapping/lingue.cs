/*
 * Configure is empty, so lingue is mapped only by Entity Framework Core conventions and its model
 * class's own declarations.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class lingue : IEntityTypeConfiguration<Libreria.Model.lingue>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.lingue> modelBuilder)
        {
        }
    }
}
