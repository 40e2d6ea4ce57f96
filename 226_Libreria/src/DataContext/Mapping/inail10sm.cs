/*
 * Configures one entity with a many-to-one link to aziendeinailposizioni through IdInailPosizioni
 * and a one-to-many link to the inail10smretribuzioniesenti rows that carry IdInail10sm. It also
 * sets fixed decimal precision for every rate and amount column. Rates keep two decimals and
 * amounts keep five, and changing these widths changes the generated column types.
 */
using Libreria.Model;
using System.Reflection.Metadata;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
	/// <summary>
	/// Sets the relationships of the workplace-insurance declaration and the decimal precision of
	/// bridator amounts.
	/// </summary>
	public class inail10sm : IEntityTypeConfiguration<Libreria.Model.inail10sm>
	{
		public void Configure(EntityTypeBuilder<Libreria.Model.inail10sm> modelBuilder)
		{
			modelBuilder.HasOne(z => z.aziendeinailposizioni).WithMany(z => z.inail10sm).HasForeignKey(z => z.IdInailPosizioni);

			modelBuilder.HasMany(z => z.inail10smretribuzioniesenti).WithOne(z => z.inail10sm).HasForeignKey(z => z.IdInail10sm);

			// Rate and percentage columns use precision 5 and scale 2, meaning five digits in all
			// with two after the point. The largest value that fits is 999.99, and a third decimal
			// such as in 12.345 does not fit.
			modelBuilder.Property(x => x.TassoRegolazione).HasPrecision(5, 2);
			modelBuilder.Property(x => x.OscillazioneSilicosiAsbestosi).HasPrecision(5, 2);
			modelBuilder.Property(x => x.PercentualeScontoRegolazione).HasPrecision(5, 2);
			modelBuilder.Property(x => x.TassoRata).HasPrecision(5, 2);
			modelBuilder.Property(x => x.PercentualeScontoRata).HasPrecision(5, 2);
			// Amount columns use precision 12 and scale 5, meaning seven digits before the point
			// and five after, so values up to 9999999.99999 fit.
			modelBuilder.Property(x => x.PremioRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.PremioSilicosiRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoAutotrasportoRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoPescaRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoDisabili100Regolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoEdiliRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoDisabili50Regolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoMaternitaRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoDirigentiRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.PremioRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.PremioSilicosiRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoAutotrasportoRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoPescaRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoDisabili100Rata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoDisabili50Rata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoMaternitaRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoDirigentiRata).HasPrecision(12, 5);

			// Each Regolazione column here has a Rata counterpart with the same 12,5 width, so a
			// value moved from one to the other cannot overflow.
			modelBuilder.Property(x => x.ScontoArtigianiRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.TotaleAltriScontiRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.AddizionaleFondoAmiantoRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.AddizionaleRegolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoArtigianiRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.TotaleAltriScontiRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.AddizionaleFondoAmiantoRata).HasPrecision(12, 5);
			modelBuilder.Property(x => x.AddizionaleRata).HasPrecision(12, 5);

			// These two columns follow the same Regolazione and Rata pairing and the same 12,5
			// width as the amount columns above.
			modelBuilder.Property(x => x.ScontoRiduzioneL1472013Regolazione).HasPrecision(12, 5);
			modelBuilder.Property(x => x.ScontoRiduzioneL1472013Rata).HasPrecision(12, 5);
		}
    }
}
