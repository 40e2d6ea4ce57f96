/*
 * Maps datiedililavorocantiere for EF Core. Each row is tied to one datiedililavoratore and one
 * aziendeappaltocommessa through foreign keys, and its hour and amount columns get fixed decimal
 * precision.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class datiedililavorocantiere : IEntityTypeConfiguration<Libreria.Model.datiedililavorocantiere>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datiedililavorocantiere> modelBuilder )
		{
			// The foreign key IdDatiEdiliLavoratore ties each record to one datiedililavoratore,
			// which sees them through bridator datiedililavorocantiere collection.
			modelBuilder.HasOne<Libreria.Model.datiedililavoratore>( z => z.datiedililavoratore ).WithMany( z => z.datiedililavorocantiere ).HasForeignKey( z => z.IdDatiEdiliLavoratore );
			// Second parent: IdCommessa points to aziendeappaltocommessa, whose
			// datiedililavorocantiere collection lists these rows.
			modelBuilder.HasOne<Libreria.Model.aziendeappaltocommessa>( z => z.aziendeappaltocommessa ).WithMany( z => z.datiedililavorocantiere ).HasForeignKey( z => z.IdCommessa );

			// Hours use precision 5 and scale 2, which leaves three integer digits, so 999.99 is
			// the largest value.
			modelBuilder.Property( x => x.OreOrdinarie ).HasPrecision( 5, 2 );
			modelBuilder.Property( x => x.OreFestivita ).HasPrecision( 5, 2 );
			// Amounts use precision 7 and scale 2, up to 99999.99.
			modelBuilder.Property( x => x.ImponibileGNF ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.ImponibileContributivo ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.AccantonamentoGNF ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.AccantonamentoFerie ).HasPrecision( 7, 2 );
			modelBuilder.Property( x => x.ImponibilprineVane ).HasPrecision( 7, 2 );
		}
	}
}
