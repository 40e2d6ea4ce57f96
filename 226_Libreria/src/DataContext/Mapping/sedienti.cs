/*
 * Gives sedienti a single parent link: each row references one comuni row through IdComune.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class sedienti : IEntityTypeConfiguration<Libreria.Model.sedienti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.sedienti> modelBuilder)
        {
            // Because the key is named explicitly, the property name does not need to match EF
            // conventions.
            modelBuilder.HasOne(z => z.comuni)
                    .WithMany(z => z.sedienti)
                    .HasForeignKey(z => z.IdComune);
        }
    }
}
