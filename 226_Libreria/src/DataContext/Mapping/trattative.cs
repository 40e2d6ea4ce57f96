using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class trattative : IEntityTypeConfiguration<Model.trattative>
    {
        public void Configure(EntityTypeBuilder<Model.trattative> modelBuilder)
        {
            // A negotiation refers to one anagrafica record and one tecnici record, and bridator
            // contatti rows point back to it through IdTrattative.
            modelBuilder
                .HasOne(z => z.anagrafica)
                .WithMany(z => z.trattative)
                .HasForeignKey(z => z.IdAnagrafica);

            modelBuilder
                .HasOne(z => z.tecnici)
                .WithMany(z => z.trattative)
                .HasForeignKey(z => z.IdTecnici);

            modelBuilder.HasMany(z => z.contatti)
                .WithOne(z => z.trattative)
                .HasForeignKey(z => z.IdTrattative);
        }
    }
}
