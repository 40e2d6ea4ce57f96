/*
 * Maps datiferighimovimenti. Its rows hang under one datifedocumenti and may also point at a
 * movimentimagazzinoarticoli row, a cassadettaglio row and a movimentiparcellazione row.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class datiferighimovimenti : IEntityTypeConfiguration<Libreria.Model.datiferighimovimenti>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datiferighimovimenti> modelBuilder )
		{
			// Mirrors the HasMany in the datifedocumenti configuration, and both use
			// IdDatiFeDocumenti and the same navigation pair.
			modelBuilder.HasOne<Libreria.Model.datifedocumenti>( z => z.datifedocumenti ).WithMany( z => z.datiferighimovimenti ).HasForeignKey( z => z.IdDatiFeDocumenti );
			// Each of these three relations uses bridator own foreign key, so one line may reference
			// any combination of these sources.
			modelBuilder.HasOne<Libreria.Model.movimentimagazzinoarticoli>( z => z.movimentimagazzinoarticoli ).WithMany( z => z.datiferighimovimenti ).HasForeignKey( z => z.IdMovimentiMagazzinoArticoli );
			modelBuilder.HasOne<Libreria.Model.cassadettaglio>( z => z.cassadettaglio ).WithMany( z => z.datiferighimovimenti ).HasForeignKey( z => z.IdCassaDettaglio );
			// Whether each of these keys may be left empty follows from its property type in the
			// model class. A nullable key makes that relation optional under EF Core conventions.
			modelBuilder.HasOne<Libreria.Model.movimentiparcellazione>( z => z.movimentiparcellazione ).WithMany( z => z.datiferighimovimenti ).HasForeignKey( z => z.IdMovimentiParcellazione );
		}
	}
}
