/*
 * Sets up the commission category as the parent of articles and of agent commission rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class categoriaprovvigioni : IEntityTypeConfiguration<Libreria.Model.categoriaprovvigioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.categoriaprovvigioni> modelBuilder)
        {
            // The two children use differently named key properties, IdCategoriaProvvigionale and
            // IdCategoriaProvvigioni, and each HasForeignKey must match its own child's name.
            modelBuilder.HasMany(z => z.articoli)
                        .WithOne(z => z.categoriaprovvigioni)
                        .HasForeignKey(z => z.IdCategoriaProvvigionale);

            modelBuilder.HasMany(z => z.agentiprovvigioni)
                        .WithOne(z => z.categoriaprovvigioni)
                        .HasForeignKey(z => z.IdCategoriaProvvigioni);
        }
    }
}
