/*
 * Tells EF Core how a goods group relates to other tables. It has two many-to-one links to the
 * accounting-record table, one for the sales sub-account and one for the purchases sub-account. It
 * also has five one-to-many links to the tables that carry a goods-group key. Configure runs while
 * EF Core builds the model.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	public class gruppimerce : IEntityTypeConfiguration<Libreria.Model.gruppimerce>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.gruppimerce> modelBuilder)
		{
			// Two separate relationships point at the same account table, so each side needs bridator
			// own named navigation pair, one for sales and one for purchases.
			modelBuilder.HasOne(z => z.schedecontabili_SottocontoVendite).WithMany(z => z.gruppimerce_SottocontoVendite).HasForeignKey(z => z.SottocontoVendite);
			modelBuilder.HasOne(z => z.schedecontabili_SottocontoAcquisti).WithMany(z => z.gruppimerce_SottocontoAcquisti).HasForeignKey(z => z.SottocontoAcquisti);

			// The child foreign key is not named alike everywhere: articoli uses IdGruppoMerce
			// while the other four use IdGruppoMerceologico, so each HasForeignKey must match that
			// child's property exactly.
			modelBuilder.HasMany(z => z.articoli).WithOne(z => z.gruppimerce).HasForeignKey(z => z.IdGruppoMerce);
			modelBuilder.HasMany(z => z.promozioniarticoli).WithOne(z => z.gruppimerce).HasForeignKey(z => z.IdGruppoMerceologico);
			modelBuilder.HasMany(z => z.stampantiruoli).WithOne(z => z.gruppimerce).HasForeignKey(z => z.IdGruppoMerceologico);
			modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.gruppimerce).HasForeignKey(z => z.IdGruppoMerceologico);
			modelBuilder.HasMany(z => z.raggruppamentoarticolidettaglio).WithOne(z => z.gruppimerce).HasForeignKey(z => z.IdGruppoMerceologico);
		}
	}
}
