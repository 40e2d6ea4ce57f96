/*
 * Makes Codice the primary key of zone and lets clifor and articoli refer to a zone through their
 * own key columns.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class zone: IEntityTypeConfiguration<Libreria.Model.zone>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.zone> modelBuilder)
	    {
		    // Codice is not named Id or zoneId, so EF convention would not pick it as the key.
		    // Zona in clifor and AreaGeografica in articoli must hold Codice values.
		    modelBuilder.HasKey(z => z.Codice);
		    modelBuilder.HasMany(z => z.clifor)
		        .WithOne(z => z.zone)
		        .HasForeignKey(z => z.Zona);
		    modelBuilder.HasMany(z => z.articoli)
		        .WithOne(z => z.zone)
		        .HasForeignKey(z => z.AreaGeografica);
		}
	}
}
