using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class movimenticosti : IEntityTypeConfiguration<Libreria.Model.movimenticosti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.movimenticosti> modelBuilder)
        {
            // Each cost entry may point to a cost centre, contract, building site and accounting
            // entry, each with bridator own foreign key.
            modelBuilder.HasOne(z => z.centricosto).WithMany(z => z.movimenticosti).HasForeignKey(z => new { z.IdCentroCosto});
	modelBuilder.HasOne(z => z.aziendeappaltocommessa).WithMany(z => z.movimenticosti).HasForeignKey(z => new { z.IdAppaltoCommessa});
	modelBuilder.HasOne(z => z.aziendecantieri).WithMany(z => z.movimenticosti).HasForeignKey(z => new { z.IdCantiere});
	modelBuilder.HasOne(z => z.primanotaconti).WithMany(z => z.movimenticosti).HasForeignKey(z => new { z.IdPrimaNotaConti});
	
			// Precision 10, scale 2 caps amounts at 8 integer digits, e.g. 12345678.90; more
			// decimals are rounded or rejected by the database.
			modelBuilder.Property(x => x.Importo).HasPrecision(10, 2);
        }
    }
}
