/*
 * Configure sets nothing for skin, so its table, key and columns follow Entity Framework Core
 * conventions.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class skin : IEntityTypeConfiguration<Model.skin>
    {
        public void Configure(EntityTypeBuilder<Model.skin> modelBuilder)
        {



        }
    }

}
