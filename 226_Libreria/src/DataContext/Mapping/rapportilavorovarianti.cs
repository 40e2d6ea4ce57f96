/*
 * Configures the Entity Framework Core model for the rapportilavorovarianti entity. It declares
 * the many-to-one links from each variant to its parent contract and lookup tables, the
 * one-to-many links to the rows that reference a variant, and a fixed decimal precision for its
 * hour and amount columns. Relationships are set from both navigation ends, so every collection
 * named in WithMany or HasMany must exist on the related model classes.
 */
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps one employment contract variant to bridator parent contract, bridator lookup records and the
    /// payroll rows that depend on it.
    /// </summary>
    public class rapportilavorovarianti :IEntityTypeConfiguration<Libreria.Model.rapportilavorovarianti>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.rapportilavorovarianti> modelBuilder)
		{

			// Each HasOne/WithMany pair below names the inverse collection on the other entity, so
			// EF Core builds one relationship rather than two. Whether the link is required, and
			// so whether deleting the parent cascades by convention, follows from whether the
			// foreign key property is nullable.
			modelBuilder.HasOne(z=>z.rapportilavoro).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportoLavoro);


		modelBuilder.HasOne(z=>z.aziendeattivita).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdAziendeAttivita);


		modelBuilder.HasOne(z=>z.contratti).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdContratto);


		modelBuilder.HasOne(z=>z.qualifiche).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdQualifica);


		modelBuilder.HasOne(z=>z.livelli).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdLivello);


		modelBuilder.HasOne(z=>z.aziendeinailposizioni).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdPosizioneInail);


		modelBuilder.HasOne(z=>z.centricosto).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdCentroCosto);


		modelBuilder.HasOne(z=>z.integrazioni).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdIntegrazione);


		// The key property name does not follow the navigation name, so it is set explicitly here.
		modelBuilder.HasOne(z=>z.vocipagaselezioni).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdStrutturaVoci);


		modelBuilder.HasOne(z=>z.apprendistato).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdApprendistato);


		// contrattiferie is referenced twice, here and for IdContrattiPermessi. Each foreign key
		// needs bridator own inverse collection so EF Core does not merge the two links into one
		// relationship.
		modelBuilder.HasOne(z=>z.contrattiferie_IdContrattiFerie).WithMany(z=>z.rapportilavorovarianti_IdContrattiFerie).HasForeignKey(z=>z.IdContrattiFerie);


		modelBuilder.HasOne(z=>z.aziendeappaltocommessa).WithMany(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdCommessa);


		modelBuilder.HasOne(z=>z.contrattiferie_IdContrattiPermessi).WithMany(z=>z.rapportilavorovarianti_IdContrattiPermessi).HasForeignKey(z=>z.IdContrattiPermessi);


		
		
		// The dependent payroll rows point back to this variant. The foreign key names differ in
		// case and plural, so each one must match bridator model property exactly.
		modelBuilder.HasMany(z=>z.valoripaga).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapporto);
		
		modelBuilder.HasMany(z=>z.cedolini).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportoLavoroVarianti);
		
		modelBuilder.HasMany(z=>z.rapportipelrelixnti).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportilavorovarianti);
		
		modelBuilder.HasMany(z=>z.datiedililavoratore).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportoLavoroVariante);
		
		modelBuilder.HasMany(z=>z.giorniagricoli).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportoLavoroVarianti);
		
		modelBuilder.HasMany(z=>z.cedolininumerazioni).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportiLavoroVarianti);
		
		modelBuilder.HasMany(z=>z.rapportilavoroinfoagg).WithOne(z=>z.rapportilavorovarianti).HasForeignKey(z=>z.IdRapportiLavoroVarianti);
		
		
		// Precision 4 with scale 2 leaves two digits before the decimal point, so 38.50 hours fits
		// and 100.00 does not. The same limit applies to the daily hour columns below and to
		// PercentualeMinimaleCollaboratori.
		modelBuilder.Property(x => x.OrePartTime)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreSettimanali)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreLunedi)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreMartedi)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreMercoledi)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreGiovedi)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreVenerdi)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreSabato)
			.HasPrecision(4, 2);
		
		modelBuilder.Property(x => x.OreDomenica)
			.HasPrecision(4, 2);
		
		// Precision 8 with scale 2 caps the annual amount at 999999.99.
		modelBuilder.Property(x => x.CompensoAnnualeCollaboratori)
			.HasPrecision(8, 2);
		
		// Precision 7 with scale 2 caps the rate at 99999.99, which is one digit fewer than the
		// annual amount above.
		modelBuilder.Property(x => x.RateoCompensoCollaboratori)
			.HasPrecision(7, 2);
		
		modelBuilder.Property(x => x.PercentualeMinimaleCollaboratori)
			.HasPrecision(4, 2);
		
		// Precision 5 with scale 2 allows values up to 999.99.
		modelBuilder.Property(x => x.MinimaleContrattuale)
			.HasPrecision(5, 2);
		
		// This uses the same range as RateoCompensoCollaboratori, up to 99999.99.
		modelBuilder.Property(x => x.AumentoIntegrazione)
			.HasPrecision(7, 2);
		}
	}
}
