/*
 * Configure is empty, so righidichiarazioni gets its table, key and columns from EF Core
 * conventions and model attributes only.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class righidichiarazioni : IEntityTypeConfiguration<Model.righidichiarazioni>
    {
        public void Configure(EntityTypeBuilder<Model.righidichiarazioni> modelBuilder)
        {

        }
    }
}
