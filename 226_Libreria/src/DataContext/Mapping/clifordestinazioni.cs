using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a delivery address, linking it to bridator customer or supplier and registry record, and to
    /// agents and movements that point to it through IdDestinazione.
    /// </summary>
    public class clifordestinazioni: IEntityTypeConfiguration<Libreria.Model.clifordestinazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.clifordestinazioni> modelBuilder)
        {
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.clifordestinazioni).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.clifordestinazioni).HasForeignKey(z => z.IdAnagrafica);
            // Agents, stock movements and app movements all use IdDestinazione, so this class
            // defines every link that targets this address.
            modelBuilder.HasMany(z => z.agenticlifor).WithOne(z => z.clifordestinazioni).HasForeignKey(z => z.IdDestinazione);
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.clifordestinazioni).HasForeignKey(z => z.IdDestinazione);
            modelBuilder.HasMany(z => z.movimentiapp).WithOne(z => z.clifordestinazioni).HasForeignKey(z => z.IdDestinazione);
        }
    }
}
