using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class fondipensione : IEntityTypeConfiguration<Model.fondipensione>
    {
        public void Configure(EntityTypeBuilder<Model.fondipensione> modelBuilder)
        {
            // Profiles hang off a fund through IdFondiPensione; fondipensioneprofili declares the
            // same link from bridator side.
            modelBuilder
                .HasMany(z => z.fondipensioneprofili)
                .WithOne(z => z.fondipensione)
                .HasForeignKey(z => z.IdFondiPensione);
        }
    }
}
