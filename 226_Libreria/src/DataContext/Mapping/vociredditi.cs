/*
 * Gives vociredditi its child collection vociredditiesercizio, keyed by IdVoceReddito, and fixes
 * the precision of Aliquota.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vociredditi: IEntityTypeConfiguration<Libreria.Model.vociredditi>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vociredditi> modelBuilder)
	    {
		    modelBuilder.HasMany(z => z.vociredditiesercizio)
		        .WithOne(z => z.vociredditi)
		        .HasForeignKey(z => z.IdVoceReddito);
			// Precision 4 with scale 2 limits Aliquota to 99.99.
			modelBuilder.Property(x => x.Aliquota).HasPrecision(4,2);
		}
	}
}
