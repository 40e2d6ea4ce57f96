/*
 * Maps modellicontabiliiva rows to their modellicontabili parent and to one codiciiva row.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class modellicontabiliiva : IEntityTypeConfiguration<Model.modellicontabiliiva>
    {
        public void Configure(EntityTypeBuilder<Model.modellicontabiliiva> modelBuilder)
        {
            modelBuilder.HasOne(z => z.modellicontabili).WithMany(z => z.modellicontabiliiva).HasForeignKey(z => z.IdModellicontabili);
            // The foreign key is CodiceIva, not an Id-named column, so its value must match the
            // primary key of an existing codiciiva row.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.modellicontabiliiva).HasForeignKey(z => z.CodiceIva);
        }
    }
}
