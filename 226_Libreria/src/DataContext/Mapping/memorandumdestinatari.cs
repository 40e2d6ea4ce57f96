using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links each recipient row to bridator parent memorandum through IdMemorandum, the single foreign
    /// key for this relationship.
    /// </summary>
    public class memorandumdestinatari : IEntityTypeConfiguration<Model.memorandumdestinatari>
    {
        public void Configure(EntityTypeBuilder<Model.memorandumdestinatari> modelBuilder)
        {
            // Navigation names on both ends must match the model properties, or EF adds a shadow
            // key column.
            modelBuilder.HasOne(z => z.memorandum).WithMany(z => z.memorandumdestinatari).HasForeignKey(z => z.IdMemorandum);
        }
    }
}
