/*
 * Links each vocipagacalcoli row to its vocipaga parent by IdVoce, mirroring the HasMany in the
 * vocipaga mapping, and sets the precision of Valore.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vocipagacalcoli: IEntityTypeConfiguration<Libreria.Model.vocipagacalcoli>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vocipagacalcoli> modelBuilder)
	    {
		    modelBuilder.HasOne(z => z.vocipaga)
		        .WithMany(z => z.vocipagacalcoli)
		        .HasForeignKey(z => z.IdVoce);
			// Precision 9 with scale 2 allows values up to 9999999.99.
			modelBuilder.Property(x => x.Valore).HasPrecision(9,2);
		}
	}
}
