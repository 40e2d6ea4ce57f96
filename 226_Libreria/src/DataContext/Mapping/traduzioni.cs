/*
 * Links each translation row to one articoli row through IdArticoli, so an article reaches its
 * translations through the traduzioni collection; no key or precision is set here.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class traduzioni : IEntityTypeConfiguration<Model.traduzioni>
    {
        public void Configure(EntityTypeBuilder<Model.traduzioni> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.articoli)
                .WithMany(z => z.traduzioni)
                .HasForeignKey(z => z.IdArticoli);
        }
    }
}
