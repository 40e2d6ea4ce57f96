using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext.Mapping;

namespace Libreria.DataContext.Mapping
{
    public class tipinumerazioni : IEntityTypeConfiguration<Libreria.Model.tipinumerazioni>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tipinumerazioni> modelBuilder)
        {
            // Codice is the primary key, so every numbering type must have bridator own unique,
            // non-null code.
            modelBuilder.HasKey(z => z.Codice);
        }
    }
}
