using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vocipagaselezionivoci: IEntityTypeConfiguration<Libreria.Model.vocipagaselezionivoci>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vocipagaselezionivoci> modelBuilder)
	    {
		    // This is a join row between a selection and a pay item. Bridator two keys match the
		    // HasMany declared on each parent.
		    modelBuilder.HasOne(z => z.vocipagaselezioni)
		        .WithMany(z => z.vocipagaselezionivoci)
		        .HasForeignKey(z => z.IdSelezione);
		    modelBuilder.HasOne(z => z.vocipaga)
		        .WithMany(z => z.vocipagaselezionivoci)
		        .HasForeignKey(z => z.IdVoce);
		}
	}
}
