/*
 * Links each venditabancomovimenti row to its tipiincassi parent through IdTipoIncasso and sets
 * the precision of Importo.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class venditabancomovimenti: IEntityTypeConfiguration<Libreria.Model.venditabancomovimenti>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.venditabancomovimenti> modelBuilder)
	    {
		    modelBuilder.HasOne(z => z.tipiincassi)
		        .WithMany(z => z.venditabancomovimenti)
		        .HasForeignKey(z => z.IdTipoIncasso);
			// Precision 10 with scale 2 leaves eight integer digits, up to 99999999.99.
			modelBuilder.Property(x => x.Importo).HasPrecision(10,2);
		}
	}
}
