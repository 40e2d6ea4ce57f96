/*
 * Maps cassaiva rows to their cassa and to codiciiva through the CodiceIva key, and stores
 * Imponibile and Imposta with precision (8, 2), up to 999999.99 each.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    public class cassaiva : IEntityTypeConfiguration<Libreria.Model.cassaiva>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cassaiva> modelBuilder)
        {
            modelBuilder.HasOne(z => z.cassa).WithMany(z => z.cassaiva).HasForeignKey(z => z.IdCassa);
            // As on cassadettaglio, CodiceIva targets the primary key of codiciiva.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.cassaiva).HasForeignKey(z => z.CodiceIva);
            modelBuilder.Property(x => x.Imponibile).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Imposta).HasPrecision(8, 2);
        }
    }
}
