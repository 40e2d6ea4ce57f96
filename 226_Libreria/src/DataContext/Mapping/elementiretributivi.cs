/*
 * Declares elementiretributivi as the principal of six collections: four children refer to it
 * through IdElemento, vocipaga through CollegamentoElemento and dgpaghe through ElementoScatti.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class elementiretributivi : IEntityTypeConfiguration<Model.elementiretributivi>
	{
		public void Configure(EntityTypeBuilder<Model.elementiretributivi> modelBuilder)
		{
			modelBuilder.HasMany<Model.livellielementi>(z => z.livellielementi).WithOne(z => z.elementiretributivi).HasForeignKey(z => z.IdElemento);
			modelBuilder.HasMany<Model.valoripaga>(z => z.valoripaga).WithOne(z => z.elementiretributivi).HasForeignKey(z => z.IdElemento);
			modelBuilder.HasMany<Model.apprendistatovalori>(z => z.apprendistatovalori).WithOne(z => z.elementiretributivi).HasForeignKey(z => z.IdElemento);
			modelBuilder.HasMany<Model.vocipaga>(z => z.vocipaga).WithOne(z => z.elementiretributivi).HasForeignKey(z => z.CollegamentoElemento);
			modelBuilder.HasMany<Model.dgpaghe>(z => z.dgpaghe).WithOne(z => z.elementiretributivi).HasForeignKey(z => z.ElementoScatti);
			// The same link is declared in the elementicalcolo configuration, and both must name
			// IdElemento and the matching navigations.
			modelBuilder.HasMany<Model.elementicalcolo>(z => z.elementicalcolo).WithOne(z => z.elementiretributivi).HasForeignKey(z => z.IdElemento);
		}
	}
}
