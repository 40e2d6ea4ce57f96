using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class dgparcellazione : IEntityTypeConfiguration<Model.dgparcellazione>
	{
		/// <summary>
		/// Links a billing setup to bridator company and to one service article per billed activity.
		/// </summary>
		public void Configure(EntityTypeBuilder<Model.dgparcellazione> modelBuilder)
		{
			// Each reference to articoli is paired with bridator own inverse collection, so EF Core can
			// tell apart the several foreign keys into the same table.
			modelBuilder.HasOne<Model.aziende>(z => z.aziende).WithMany(z => z.dgparcellazione).HasForeignKey(z => z.IdAzienda);
			// If these pairings were dropped, convention alone could not match the navigations and
			// the model would fail to build.
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_IdServizioCompenso).WithMany(z => z.dgparcellazione_IdServizioCompenso).HasForeignKey(z => z.IdServizioCompenso);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_IdServizioMovimentiContabili).WithMany(z => z.dgparcellazione_IdServizioMovimentiContabili).HasForeignKey(z => z.IdServizioMovimentiContabili);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_IdServizioMovimentiIVA).WithMany(z => z.dgparcellazione_IdServizioMovimentiIVA).HasForeignKey(z => z.IdServizioMovimentiIVA);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_IdServizioCedoliniPaga).WithMany(z => z.dgparcellazione_IdServizioCedoliniPaga).HasForeignKey(z => z.IdServizioCedoliniPaga);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_IdServizioDeleghe).WithMany(z => z.dgparcellazione_IdServizioDeleghe).HasForeignKey(z => z.IdServizioDeleghe);
			modelBuilder.HasOne<Model.articoli>(z => z.articoli_IdServizioFattura).WithMany(z => z.dgparcellazione_IdServizioFattura).HasForeignKey(z => z.IdServizioFattura);
		}
	}
}
