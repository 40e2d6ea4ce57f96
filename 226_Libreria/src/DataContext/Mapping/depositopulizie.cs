/*
 * Maps depositopulizie. It belongs to a deposito via IdDeposito and to a tabellaparametri row via
 * IdTipoPulizia, and it is the parent of depositosanificazioni rows keyed by IdDepositoPulizie.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class depositopulizie : IEntityTypeConfiguration<Libreria.Model.depositopulizie>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.depositopulizie> modelBuilder )
		{
			modelBuilder.HasOne<Libreria.Model.deposito>( z => z.deposito ).WithMany( z => z.depositopulizie ).HasForeignKey( z => z.IdDeposito );
			// The tabellaparametri link uses IdTipoPulizia rather than a key named after the
			// parent table.
			modelBuilder.HasOne<Libreria.Model.tabellaparametri>( z => z.tabellaparametri ).WithMany( z => z.depositopulizie ).HasForeignKey( z => z.IdTipoPulizia );
			modelBuilder.HasMany<Libreria.Model.depositosanificazioni>( z => z.depositosanificazioni ).WithOne( z => z.depositopulizie ).HasForeignKey( z => z.IdDepositoPulizie );
		}
	}
}
