/*
 * Maps deleghe. Each row belongs to one aziende through IdAzienda and owns many tributiutilizzo
 * rows keyed by IdDelega, and two amounts have fixed precision.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class deleghe : IEntityTypeConfiguration<Libreria.Model.deleghe>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.deleghe> modelBuilder )
		{
			modelBuilder.HasOne<Libreria.Model.aziende>( z => z.aziende ).WithMany( z => z.deleghe ).HasForeignKey( z => z.IdAzienda );

			modelBuilder.HasMany<Libreria.Model.tributiutilizzo>( z => z.tributiutilizzo ).WithOne( z => z.deleghe ).HasForeignKey( z => z.IdDelega );

			// Saldo allows up to 9999999.99 and DetrazioneIci up to 9999.99.
			modelBuilder.Property( x => x.Saldo ).HasPrecision( 9, 2 );
			modelBuilder.Property( x => x.DetrazioneIci ).HasPrecision( 6, 2 );
		}
	}
}
