using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class testalistinoparcella : IEntityTypeConfiguration<Libreria.Model.testalistinoparcella>
	{
        public void Configure(EntityTypeBuilder<Libreria.Model.testalistinoparcella> modelBuilder)
        {
            // Each price-list header owns bridator detail rows, which point back to it through
            // IdTestata.
            modelBuilder.HasMany(z => z.dettagliolistinoparcella)
                .WithOne(z => z.testalistinoparcella)
                .HasForeignKey(z => z.IdTestata);
        }
    }
}
