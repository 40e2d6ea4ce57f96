using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// A quote belongs to one registry entry and keeps bridator history entries through IdPreventivi.
    /// </summary>
    public class preventivi : IEntityTypeConfiguration<Libreria.Model.preventivi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.preventivi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.preventivi).HasForeignKey(z => z.IdAnagrafica);
            // preventivistorico declares this same relation from bridator side; both must keep matching
            // keys.
            modelBuilder.HasMany(z => z.preventivistorico).WithOne(z => z.preventivi).HasForeignKey(z => z.IdPreventivi);
        }
    }
}
