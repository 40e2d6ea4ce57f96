/*
 * Maps dgristo to three articoli rows, one per charge code, and to one prenotazionicomponenti row
 * through IdPrenotazioniComponente.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class dgristo : IEntityTypeConfiguration<Model.dgristo>
	{
		public void Configure(EntityTypeBuilder<Model.dgristo> modelBuilder)
		{
			// Three separate charge codes point to articoli, so each keeps bridator own inverse
			// collection to stay unambiguous.
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_CodiceAddebitoCoperto).WithMany(z => z.dgristo_CodiceAddebitoCoperto).HasForeignKey(z => z.CodiceAddebitoCoperto);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_CodiceAddebitoServizio).WithMany(z => z.dgristo_CodiceAddebitoServizio).HasForeignKey(z => z.CodiceAddebitoServizio);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_CodiceAddebito).WithMany(z => z.dgristo_CodiceAddebito).HasForeignKey(z => z.CodiceAddebito);
			// Each inverse collection named in these lines must exist on the principal class, so
			// renaming a property on only one side stops the code compiling.
			modelBuilder.HasOne<Model.prenotazionicomponenti>(z => z.prenotazionicomponenti).WithMany(z => z.dgristo).HasForeignKey(z => z.IdPrenotazioniComponente);
		}
	}
}
