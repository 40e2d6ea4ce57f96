/*
 * Declares from the child side the same relationship that the vociredditi mapping declares from
 * the parent side. Both must name IdVoceReddito as the key, or the two declarations would
 * disagree.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using System.Linq.Expressions;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
	public class vociredditiesercizio: IEntityTypeConfiguration<Libreria.Model.vociredditiesercizio>
	{
	    public void Configure(EntityTypeBuilder<Libreria.Model.vociredditiesercizio> modelBuilder)
	    {
		    modelBuilder.HasOne(z => z.vociredditi)
		        .WithMany(z => z.vociredditiesercizio)
		        .HasForeignKey(z => z.IdVoceReddito);
		}
	}
}
