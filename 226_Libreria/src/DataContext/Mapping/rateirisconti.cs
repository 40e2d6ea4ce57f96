using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// An accrual or deferral entry belongs to a journal entry and to one of bridator account lines.
    /// </summary>
    public class rateirisconti :IEntityTypeConfiguration<Libreria.Model.rateirisconti>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.rateirisconti> modelBuilder)
		{

			modelBuilder.HasOne(z=>z.primanotaconti).WithMany(z=>z.rateirisconti).HasForeignKey(z=>z.IdPrimaNotaConti);


		modelBuilder.HasOne(z=>z.primanota).WithMany(z=>z.rateirisconti).HasForeignKey(z=>z.IdPrimaNota);


		
		
		// Precision (10, 2) allows up to 99999999.99.
		modelBuilder.Property(x => x.ImportoCalcolo)
			.HasPrecision(10, 2);
		}
	}
}
