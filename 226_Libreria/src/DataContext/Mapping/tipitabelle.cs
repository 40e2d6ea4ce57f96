/*
 * Sets Id as the key of tipitabelle and configures a one-to-many link in which each tabelle row
 * names its type through IdTipitabelle.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tipitabelle : IEntityTypeConfiguration<Model.tipitabelle>
    {
        public void Configure(EntityTypeBuilder<Model.tipitabelle> modelBuilder)
        {
            modelBuilder.HasKey(z => z.Id);

            modelBuilder.HasMany(z => z.tabelle)
                .WithOne(z => z.tipitabelle)
                .HasForeignKey(z => z.IdTipitabelle);
        }
    }
}
