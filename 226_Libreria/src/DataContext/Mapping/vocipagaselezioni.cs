using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vocipagaselezioni: IEntityTypeConfiguration<Libreria.Model.vocipagaselezioni>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vocipagaselezioni> modelBuilder)
	    {
		    // A selection is tied to a contract. Employment variants refer to it through
		    // IdStrutturaVoci, and bridator item rows through IdSelezione.
		    modelBuilder.HasOne(z => z.contratti)
		        .WithMany(z => z.vocipagaselezioni)
		        .HasForeignKey(z => z.IdContratto);
		    modelBuilder.HasMany(z => z.rapportilavorovarianti)
		        .WithOne(z => z.vocipagaselezioni)
		        .HasForeignKey(z => z.IdStrutturaVoci);
		    modelBuilder.HasMany(z => z.vocipagaselezionivoci)
		        .WithOne(z => z.vocipagaselezioni)
		        .HasForeignKey(z => z.IdSelezione);
		}
	}
}
