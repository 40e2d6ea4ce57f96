/*
 * Links each annotazioni770 row to its ldtestata770 row through IdTestata, which gives
 * ldtestata770 a collection of annotazioni770 rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class annotazioni770 : IEntityTypeConfiguration<Libreria.Model.annotazioni770>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.annotazioni770> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.ldtestata770>(z => z.ldtestata770)
                .WithMany(z => z.annotazioni770)
                .HasForeignKey(z => z.IdTestata);

        }
    }
}
