/*
 * Configures the Entity Framework Core model for the cedolini entity in three parts. The first is
 * five many-to-one links to referenced rows, each through its own foreign key property on
 * cedolini. The second is sixteen one-to-many child collections that all point back through
 * IdCedolini. The third is the precision and scale of forty decimal columns. Each relation pairs a
 * navigation on cedolini with its inverse on the other entity.
 */
using Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;




namespace Libreria.DataContext.Mapping
{
   /// <summary>
   /// The class has the same name as the entity it maps, so the entity type is written as
   /// Libreria.Model.cedolini; a bare cedolini inside this namespace would resolve to this class
   /// instead.
   /// </summary>
   public class cedolini :  IEntityTypeConfiguration<Libreria.Model.cedolini>
    {

        // Mapping Class
					public void Configure(EntityTypeBuilder<Libreria.Model.cedolini> modelBuilder)
					{					
						// WithMany names the inverse collection, so EF Core treats both
						// navigations as one relationship rather than two. HasForeignKey names the
						// key property explicitly because names of the form IdXxx are not among
						// the shapes EF Core finds by convention.
						modelBuilder.HasOne(x => x.cedolinitipi)
									.WithMany(p => p.cedolini)
									.HasForeignKey(p => p.IdCedoliniTipi);
						modelBuilder.HasOne(x => x.rapportilavorovarianti)
									.WithMany(p => p.cedolini)
									.HasForeignKey(p => p.IdRapportoLavoroVarianti);
						modelBuilder.HasOne(x => x.centricosto)
									.WithMany(p => p.cedolini)
									.HasForeignKey(p => p.IdCentroCosto);
						// The key name IdPosizioneInail shares no stem with the navigation
						// aziendeinailposizioni, so only this explicit mapping ties the two
						// together.
						modelBuilder.HasOne(x => x.aziendeinailposizioni)
									.WithMany(p => p.cedolini)
									.HasForeignKey(p => p.IdPosizioneInail);
						modelBuilder.HasOne(x => x.sindacati)
									.WithMany(p => p.cedolini)
									.HasForeignKey(p => p.IdSindacato);
						// Child collections keyed by IdCedolini; the same relation is also
						// declared from the child side in bridator own configuration, and both
						// declarations must agree on navigation and key names.
						modelBuilder.HasMany(x => x.presenze)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinieventicalcoli)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinieventiedilizia)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinicorpo)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedoliniratei)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinipiede)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinienti)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinitfr)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinivaloripaga)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinicommesse)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.acconticedolini)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinidmag)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinivociescluse)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinibancaore)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.cedolinianf)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
						modelBuilder.HasMany(x => x.ferieassoggettateutilizzo)
									.WithOne(p => p.cedolini)
									.HasForeignKey(p => p.IdCedolini);
											// HasPrecision(p, s) allows p digits in all, with s of
											// them after the decimal point. So (5, 2) stores up to
											// 999.99: 168.50 hours fits, while 1000.00 needs six
											// digits and does not.
											modelBuilder.Property(x => x.OreRetribuite).HasPrecision(5, 2);
						// (4, 2) leaves two integer digits, so day counts top out at 99.99.
						modelBuilder.Property(x => x.GiorniRetribuiti).HasPrecision(4, 2);
						modelBuilder.Property(x => x.OreLavorate).HasPrecision(5, 2);
						modelBuilder.Property(x => x.GiorniLavorati).HasPrecision(4, 2);
						modelBuilder.Property(x => x.PercentualePartTime).HasPrecision(5, 2);
						modelBuilder.Property(x => x.CoefficienteFerie).HasPrecision(5, 2);
						modelBuilder.Property(x => x.CoefficientePermessi).HasPrecision(5, 2);
						// (6, 5) leaves a single integer digit, so coefficients range up to
						// 9.99999 and keep five decimals, e.g. 0.08333.
						modelBuilder.Property(x => x.CoefficienteMeseAnzianita).HasPrecision(6, 5);
						modelBuilder.Property(x => x.CoefficienteMensilita).HasPrecision(6, 5);
						modelBuilder.Property(x => x.OreCig).HasPrecision(5, 2);
						modelBuilder.Property(x => x.OreSolidarieta).HasPrecision(5, 2);
						modelBuilder.Property(x => x.FerieMese).HasPrecision(5, 2);
						// Running totals get (6, 2), up to 9999.99, which is one integer digit
						// more than FerieMese's (5, 2).
						modelBuilder.Property(x => x.FerieResidue).HasPrecision(6, 2);
						modelBuilder.Property(x => x.FerieMaturate).HasPrecision(6, 2);
						modelBuilder.Property(x => x.FerieGodute).HasPrecision(6, 2);
						modelBuilder.Property(x => x.PermessiMese).HasPrecision(5, 2);
						modelBuilder.Property(x => x.PermessiResidui).HasPrecision(6, 2);
						modelBuilder.Property(x => x.PermessiMaturati).HasPrecision(6, 2);
						modelBuilder.Property(x => x.PermessiGoduti).HasPrecision(6, 2);
						modelBuilder.Property(x => x.RraMese).HasPrecision(5, 2);
						modelBuilder.Property(x => x.RraResidui).HasPrecision(5, 2);
						modelBuilder.Property(x => x.RraMaturati).HasPrecision(5, 2);
						modelBuilder.Property(x => x.RraGoduti).HasPrecision(5, 2);
						modelBuilder.Property(x => x.RetribuzioneOraria).HasPrecision(5, 2);
						modelBuilder.Property(x => x.RetribuzioneGiornaliera).HasPrecision(6, 2);
						// (8, 2) is the widest scale-2 setting in this configuration, holding
						// amounts up to 999999.99.
						modelBuilder.Property(x => x.RetribuzioneMensile).HasPrecision(8, 2);
						modelBuilder.Property(x => x.RedditoAnf).HasPrecision(8, 2);
						modelBuilder.Property(x => x.RetribuzioneTeorica).HasPrecision(8, 2);
						modelBuilder.Property(x => x.FerieResidueMese).HasPrecision(6, 2);
						modelBuilder.Property(x => x.PermessiResiduiMese).HasPrecision(6, 2);
						// (5, 3) trades an integer digit for a third decimal, giving values up to
						// 99.999.
						modelBuilder.Property(x => x.TredicesimaMese).HasPrecision(5, 3);
						modelBuilder.Property(x => x.QuattordicesimaMese).HasPrecision(5, 3);
						modelBuilder.Property(x => x.OreLavorabili).HasPrecision(5, 2);
						modelBuilder.Property(x => x.ContributoLicenziamento).HasPrecision(8, 2);
						modelBuilder.Property(x => x.OrarioGiornalieroMedioContrattuale).HasPrecision(4, 2);
						modelBuilder.Property(x => x.OreMalattia).HasPrecision(5, 2);
						modelBuilder.Property(x => x.OreInfortunio).HasPrecision(5, 2);
						modelBuilder.Property(x => x.OreAltriEventi).HasPrecision(5, 2);
						modelBuilder.Property(x => x.OreAssenzaEdiliNonSoggette).HasPrecision(5, 2);
						modelBuilder.Property(x => x.OreAssenzaEdiliSoggette).HasPrecision(5, 2);
									
							
						


													
						
					}





    }



}
