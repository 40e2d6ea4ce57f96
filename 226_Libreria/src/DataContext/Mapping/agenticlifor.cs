using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Links an agent to a customer and optionally to one of bridator delivery addresses.
    /// </summary>
    public class agenticlifor : IEntityTypeConfiguration<Libreria.Model.agenticlifor>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.agenticlifor> modelBuilder)
        {
            modelBuilder.HasOne(z => z.agenti).WithMany(z => z.agenticlifor).HasForeignKey(z => z.IdAgenti);
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.agenticlifor).HasForeignKey(z => z.IdClifor);
            // The key property is IdDestinazione, not a name derived from the navigation, so it is
            // given explicitly.
            modelBuilder.HasOne(z => z.clifordestinazioni).WithMany(z => z.agenticlifor).HasForeignKey(z => z.IdDestinazione);
        }
    }
}
