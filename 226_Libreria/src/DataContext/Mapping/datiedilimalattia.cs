/*
 * Maps datiedilimalattia for EF Core. Each row belongs to one datiedililavoratore via
 * IdDatiEdiliLavoratore, and its hour and adjustment columns get fixed decimal precision.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class datiedilimalattia : IEntityTypeConfiguration<Libreria.Model.datiedilimalattia>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datiedilimalattia> modelBuilder )
		{
			modelBuilder.HasOne<Libreria.Model.datiedililavoratore>( z => z.datiedililavoratore ).WithMany( z => z.datiedilimalattia ).HasForeignKey( z => z.IdDatiEdiliLavoratore );

			// The three hour columns allow up to 999.99, and ConguaglioRimborso below allows up to
			// 99999.99.
			modelBuilder.Property( x => x.OreCarenza ).HasPrecision( 5, 2 );
			modelBuilder.Property( x => x.OreMalattiaInfortunio ).HasPrecision( 5, 2 );
			modelBuilder.Property( x => x.OreAssenzeIngiustificate ).HasPrecision( 5, 2 );
			modelBuilder.Property( x => x.ConguaglioRimborso ).HasPrecision( 7, 2 );
		}
	}
}
