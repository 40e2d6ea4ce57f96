/*
 * Configures the Entity Framework Core column precision for five decimal amounts of the
 * venditabancochiusure entity.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class venditabancochiusure: IEntityTypeConfiguration<Libreria.Model.venditabancochiusure>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.venditabancochiusure> modelBuilder)
	    {
	    	// Precision 7 with scale 2 allows five digits before the point, up to 99999.99. All
	    	// five amounts share this limit.
	    	modelBuilder.Property(x => x.Apertura).HasPrecision(7,2);
        	modelBuilder.Property(x => x.TotaleIncassi).HasPrecision(7,2);
        	modelBuilder.Property(x => x.TotaleIncassi99).HasPrecision(7,2);
        	modelBuilder.Property(x => x.Prelievi).HasPrecision(7,2);
        	modelBuilder.Property(x => x.Versamenti).HasPrecision(7,2);
		}
	}
}
