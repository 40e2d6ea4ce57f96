/*
 * Configures EF Core mapping for memorandumletture, tying each row to one memorandum through
 * IdMemorandum and one tecnici row through IdTecnico; both parents list these rows in a
 * memorandumletture collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class memorandumletture : IEntityTypeConfiguration<Model.memorandumletture>
    {
        public void Configure(EntityTypeBuilder<Model.memorandumletture> modelBuilder)
        {
            modelBuilder.HasOne(z => z.memorandum).WithMany(z => z.memorandumletture).HasForeignKey(z => z.IdMemorandum);
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.memorandumletture).HasForeignKey(z => z.IdTecnico);
        }
    }
}
