/*
 * Declares, from the vettori side, its link to one anagrafica and its one-to-many links to clifor
 * and movimentimagazzino.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vettori: IEntityTypeConfiguration<Libreria.Model.vettori>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vettori> modelBuilder)
	    {
		    modelBuilder.HasOne(z => z.anagrafica)
		        .WithMany(z => z.vettori)
		        .HasForeignKey(z => z.IdAnagrafica);
		    // Both child types use a property named IdVettore, but each is a separate relationship
		    // on its own table.
		    modelBuilder.HasMany(z => z.clifor)
		        .WithOne(z => z.vettori)
		        .HasForeignKey(z => z.IdVettore);
		    modelBuilder.HasMany(z => z.movimentimagazzino)
		        .WithOne(z => z.vettori)
		        .HasForeignKey(z => z.IdVettore);
		}
	}
}
