/*
 * Maps documentimagazzino both as a dependent and as a principal. As a dependent it points to a
 * lineavenditeacquisti row, a clifor row via IdClienteFisso, two causalicontabili rows, a
 * causalitrasporto row and a stampantiruoli row via IdRegistratoreCassa. As a principal it owns
 * dgmagazzino, movimentimagazzino, movimentimagazzinoarticoli and raccordihotel rows. Each link
 * names its key explicitly.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class documentimagazzino : IEntityTypeConfiguration<Model.documentimagazzino>
	{
		public void Configure(EntityTypeBuilder<Model.documentimagazzino> modelBuilder)
		{
			modelBuilder.HasOne<Model.lineavenditeacquisti>(z => z.lineavenditeacquisti).WithMany(z => z.documentimagazzino).HasForeignKey(z => z.IdLineaVenditaAcquisti);
			// IdClienteFisso does not follow the navigation-plus-key naming, so this key has to
			// stay declared explicitly.
			modelBuilder.HasOne<Model.clifor>(z => z.clifor).WithMany(z => z.documentimagazzino).HasForeignKey(z => z.IdClienteFisso);
			// Two accounting reasons point to causalicontabili, each with bridator own inverse
			// collection to keep them distinct.
			modelBuilder.HasOne<Model.causalicontabili>(z => z.causalicontabili_CausaleRegistrazioneDocumento).WithMany(z => z.documentimagazzino_CausaleRegistrazioneDocumento).HasForeignKey(z => z.CausaleRegistrazioneDocumento);
			modelBuilder.HasOne<Model.causalicontabili>(z => z.causalicontabili_CausaleRegistrazioneIncassoPagamento).WithMany(z => z.documentimagazzino_CausaleRegistrazioneIncassoPagamento).HasForeignKey(z => z.CausaleRegistrazioneIncassoPagamento);
			modelBuilder.HasOne<Model.causalitrasporto>(z => z.causalitrasporto).WithMany(z => z.documentimagazzino).HasForeignKey(z => z.IdCausaleTrasporto);
			modelBuilder.HasOne<Model.stampantiruoli>(z => z.stampantiruoli).WithMany(z => z.documentimagazzino).HasForeignKey(z => z.IdRegistratoreCassa);
			modelBuilder.HasMany<Model.dgmagazzino>(z => z.dgmagazzino).WithOne(z => z.documentimagazzino).HasForeignKey(z => z.IdDocumentoVenditaBanco);
			// The child keys differ in spelling, IdDocumentiMagazzino here but
			// IdDocumentoMagazzino on movimentimagazzinoarticoli, so a rename must follow each one
			// exactly as written.
			modelBuilder.HasMany<Model.movimentimagazzino>(z => z.movimentimagazzino).WithOne(z => z.documentimagazzino).HasForeignKey(z => z.IdDocumentiMagazzino);
			modelBuilder.HasMany<Model.movimentimagazzinoarticoli>(z => z.movimentimagazzinoarticoli).WithOne(z => z.documentimagazzino).HasForeignKey(z => z.IdDocumentoMagazzino);
			modelBuilder.HasMany<Model.raccordihotel>(z => z.raccordihotel).WithOne(z => z.documentimagazzino).HasForeignKey(z => z.IdDocumentoMagazzinoScarico);
		}
	}
}
