/*
 * Maps memorandumnotaspese rows to their memorandum and tecnici parents and sets the decimal
 * column precision for the three amount fields.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class memorandumnotaspese : IEntityTypeConfiguration<Model.memorandumnotaspese>
    {
        public void Configure(EntityTypeBuilder<Model.memorandumnotaspese> modelBuilder)
        {
            modelBuilder.HasOne(z => z.memorandum).WithMany(z => z.memorandumnotaspese).HasForeignKey(z => z.IdMemorandum);
            modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.memorandumnotaspese).HasForeignKey(z => z.IdTecnico);
            // Precision 5 with scale 2 leaves three integer digits, so the largest storable value
            // is 999.99 and an amount such as 1000.00 does not fit.
            modelBuilder.Property(x => x.Pedaggi).HasPrecision(5, 2);
            modelBuilder.Property(x => x.Vitto).HasPrecision(5, 2);
            modelBuilder.Property(x => x.Varie).HasPrecision(5, 2);
        }
    }
}
