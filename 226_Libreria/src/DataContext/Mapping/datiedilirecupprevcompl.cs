/*
 * Maps datiedilirecupprevcompl for EF Core. Each row is attached to one datiedililavoratore
 * through IdDatiEdiliLavoratore, and precision is set on its five amount columns.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class datiedilirecupprevcompl : IEntityTypeConfiguration<Libreria.Model.datiedilirecupprevcompl>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datiedilirecupprevcompl> modelBuilder )
		{
			modelBuilder.HasOne<Libreria.Model.datiedililavoratore>( z => z.datiedililavoratore ).WithMany( z => z.datiedilirecupprevcompl ).HasForeignKey( z => z.IdDatiEdiliLavoratore );

			// Every amount here is precision 7 and scale 2, meaning five integer digits and two
			// decimals, so 99999.99 at most.
			modelBuilder.Property( x => x.ContributoLavoratore ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.ContributoVolontario ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.ContributoDitta ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.QuotaTFR ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.Rivalutazione ).HasPrecision( 7, 2 );
		}
	}
}
