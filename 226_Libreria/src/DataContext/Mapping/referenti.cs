using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// A contact links two anagrafica records: the owner, through IdAnagrafica, and the contact
    /// person, through IdReferente.
    /// </summary>
    public class referenti :IEntityTypeConfiguration<Libreria.Model.referenti>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.referenti> modelBuilder)
		{

			modelBuilder.HasOne(z=>z.anagrafica).WithMany(z=>z.referenti).HasForeignKey(z=>z.IdAnagrafica);


		// This second link to anagrafica needs bridator own suffixed inverse collection to stay
		// distinct from the owner link.
		modelBuilder.HasOne(z=>z.anagrafica_IdReferente).WithMany(z=>z.referenti_IdReferente).HasForeignKey(z=>z.IdReferente);


		
		
		// Both stock-movement tables reuse the name IdReferente for their foreign key to this
		// contact.
		modelBuilder.HasMany(z=>z.movimentimagazzino).WithOne(z=>z.referenti).HasForeignKey(z=>z.IdReferente);
		
		modelBuilder.HasMany(z=>z.movimentazionearticoli).WithOne(z=>z.referenti).HasForeignKey(z=>z.IdReferente);
		}
	}
}
