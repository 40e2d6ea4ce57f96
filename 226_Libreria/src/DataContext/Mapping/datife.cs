/*
 * Maps datife as the parent of four child sets: movimentimagazzino, cassa, parcella and
 * datifedocumenti. Each set is joined by its own foreign key on the child, and the precision of
 * ImportoBollo is also set here.
 */
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class datife : IEntityTypeConfiguration<Libreria.Model.datife>
	{
		public void Configure( EntityTypeBuilder<Libreria.Model.datife> modelBuilder )
		{
			modelBuilder.HasMany<Libreria.Model.movimentimagazzino>( z => z.movimentimagazzino ).WithOne( z => z.datife ).HasForeignKey( z => z.IdDatiFe );
			modelBuilder.HasMany<Libreria.Model.cassa>( z => z.cassa ).WithOne( z => z.datife ).HasForeignKey( z => z.IdDatiFe );
			modelBuilder.HasMany<Libreria.Model.parcella>( z => z.parcella ).WithOne( z => z.datife ).HasForeignKey( z => z.IdDatiFe );
			// The key here is IdDatiFE, with a capital E unlike IdDatiFe above. The
			// datifedocumenti configuration declares the same relation from its side with the same
			// key.
			modelBuilder.HasMany<Libreria.Model.datifedocumenti>( z => z.datifedocumenti ).WithOne( z => z.datife ).HasForeignKey( z => z.IdDatiFE );

			// Precision 4 and scale 2 cap ImportoBollo at 99.99.
			modelBuilder.Property( x => x.ImportoBollo ).HasPrecision( 4, 2 );
		}
	}
}
