/*
 * Maps depositoperiodoutilizzo as a child of deposito through IdDeposito. This matches the HasMany
 * in the deposito configuration, so navigations and key must stay the same in both places.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class depositoperiodoutilizzo : IEntityTypeConfiguration<Libreria.Model.depositoperiodoutilizzo>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.depositoperiodoutilizzo> modelBuilder )
		{
			modelBuilder.HasOne<Libreria.Model.deposito>( z => z.deposito ).WithMany( z => z.depositoperiodoutilizzo ).HasForeignKey( z => z.IdDeposito );
		}
	}
}
