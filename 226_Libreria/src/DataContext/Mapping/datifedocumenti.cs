/*
 * Both relations configured here are also declared from the other end, in the datife and
 * datiferighimovimenti configurations. Navigations and keys in this file must match those so each
 * pair describes one relationship.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	/// <summary>
	/// Fluent configuration for datifedocumenti, sitting between datife and bridator movement lines.
	/// </summary>
	public class datifedocumenti : IEntityTypeConfiguration<Libreria.Model.datifedocumenti>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datifedocumenti> modelBuilder )
		{
			modelBuilder.HasOne<Libreria.Model.datife>( z => z.datife ).WithMany( z => z.datifedocumenti ).HasForeignKey( z => z.IdDatiFE );
			// Each datiferighimovimenti row names its document through IdDatiFeDocumenti.
			modelBuilder.HasMany<Libreria.Model.datiferighimovimenti>( z => z.datiferighimovimenti ).WithOne( z => z.datifedocumenti ).HasForeignKey( z => z.IdDatiFeDocumenti );
		}
	}
}
