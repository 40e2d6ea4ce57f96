/*
 * Declares only relationships for clientiinterno; each one names the navigation on both ends and
 * the foreign-key property on the dependent entity.
 */
using Microsoft.EntityFrameworkCore;
using System.Reflection.Emit;
using Libreria.Model;
using System.Linq.Expressions;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	/// <summary>
	/// Declares every relationship of an internal customer: three parents (master record,
	/// supplier/customer entry, payment terms) and bridator owned child collections.
	/// </summary>
	public class clientiinterno : IEntityTypeConfiguration<Libreria.Model.clientiinterno>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.clientiinterno> modelBuilder)
		{
			// For the three parents, clientiinterno is the dependent side and holds IdAnagrafica,
			// IdClifor and CondizionePagamento.
			modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.clientiinterno).HasForeignKey(z => z.IdAnagrafica);
			modelBuilder.HasOne(z => z.clifor).WithMany(z => z.clientiinterno).HasForeignKey(z => z.IdClifor);
			// The key is CondizionePagamento, a name EF Core conventions would not match to
			// tipipagamenti, so HasForeignKey is needed.
			modelBuilder.HasOne(z => z.tipipagamenti).WithMany(z => z.clientiinterno).HasForeignKey(z => z.CondizionePagamento);
			modelBuilder.HasMany(z => z.prodottiinterno).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasMany(z => z.assistenza).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasMany(z => z.agenda).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasMany(z => z.notaspese).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasMany(z => z.dafatturare).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			// commesse uses IdClienteInterno, spelled with Cliente, unlike the other children.
			modelBuilder.HasMany(z => z.commesse).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClienteInterno);
			// These three links are also declared from the child side in their own mappings, and
			// both declarations must agree.
			modelBuilder.HasMany(z => z.clientimoduli).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasMany(z => z.clientiseriali).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			modelBuilder.HasMany(z => z.clientictrpaghe).WithOne(z => z.clientiinterno).HasForeignKey(z => z.IdClientiInterno);
			
		}
	}
}
