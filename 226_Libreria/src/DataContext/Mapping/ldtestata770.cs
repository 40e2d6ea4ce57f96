using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps the header's links to company, registry record and extinct subject, and bridator two child
    /// collections, all keyed by the header id.
    /// </summary>
    public class ldtestata770 : IEntityTypeConfiguration<Libreria.Model.ldtestata770>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.ldtestata770> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.ldtestata770).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.ldtestata770).HasForeignKey(z => z.IdAnagrafica);
            modelBuilder.HasOne(z => z.soggettiestinti).WithMany(z => z.ldtestata770).HasForeignKey(z => z.IdEstinto);
            // Annotations and detail rows both point back through IdTestata, so each belongs to
            // exactly one header.
            modelBuilder.HasMany(z => z.annotazioni770).WithOne(z => z.ldtestata770).HasForeignKey(z => z.IdTestata);
            modelBuilder.HasMany(z => z.lddettaglio770).WithOne(z => z.ldtestata770).HasForeignKey(z => z.IdTestata);

        }
    }
}
