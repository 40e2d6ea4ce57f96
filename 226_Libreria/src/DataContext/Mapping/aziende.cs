/*
 * Configures how Entity Framework Core maps the aziende entity: its links to parent rows, its many
 * child collections and the precision of one decimal column. Configure runs when EF builds the
 * model and this configuration is applied to it. Each fluent call declares both navigations of a
 * relationship and its foreign key property, so the other entity types need no separate setup for
 * these links. The HasOne/WithMany calls make each aziende row point to one parent that holds many
 * aziende, while the HasMany/WithOne calls make aziende the parent of each child set.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The class has the same name as the entity, so inside it a bare aziende would resolve to this
    /// mapping class; that is why the entity is written in full as Libreria.Model.aziende in both
    /// places.
    /// </summary>
    public class aziende : IEntityTypeConfiguration<Libreria.Model.aziende>
    {
        /// <summary>
        /// No OnDelete behaviour is set for any relationship, so EF's defaults apply: cascade
        /// delete where the foreign key property is non-nullable, and client-side set-null where it
        /// is nullable.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.aziende> modelBuilder)
		{
			// RELAZIONI 1 A 1
			modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.aziende).HasForeignKey(z => z.IdAnagrafica);
			// A second link to the registry besides IdAnagrafica; it needs bridator own inverse
			// collection (aziende_DomiciliazioneAtti), otherwise EF cannot tell the two
			// relationships apart and model building fails.
			modelBuilder.HasOne(z => z.anagrafica_DomiciliazioneAtti).WithMany(z => z.aziende_DomiciliazioneAtti).HasForeignKey(z => z.DomiciliazioneAtti);
			// StrutturaBilancio does not follow the navigation-plus-key naming pattern, so it is
			// named explicitly. This keeps EF from inferring a different or shadow key column for
			// pianoconti by convention.
			modelBuilder.HasOne(z => z.pianoconti).WithMany(z => z.aziende).HasForeignKey(z => z.StrutturaBilancio);
			// The navigation and bridator key share the name Studio's target; the key column is Studio
			// while the navigation is studio, differing only in case.
			modelBuilder.HasOne(z => z.studio).WithMany(z => z.aziende).HasForeignKey(z => z.Studio);
			// RELAZIONI 1 A N
			modelBuilder.HasMany(z => z.aziendeattivita).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			// Children refer back through either IdAziende or IdAzienda, depending on the type.
			// Each lambda must name the property the child really has, and the spelling changes
			// from line to line.
			modelBuilder.HasMany(z => z.articoli).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.agenti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.aziendeenti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.aziendestudio).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.aziendeinailposizioni).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.rapportilavoro).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.aziendedatiannuali).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.aziendecarichprinevani).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.aziendeappalto).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.aziendecantieri).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.listinovendita).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.aziendesedi).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.rapportilavoroprecedenti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.deposito).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.prezzinetti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.scontimagazzino).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.promozioni).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.strutturericettive).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.rapportilavoro730).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.tributi).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.deleghe).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.uniemenscollaboratori).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.datiedililavoratore).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.frontespizio770).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.ldtestata770).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.primanota).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.certificazioni).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.uniemensenpals).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.latestata770).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.quadross).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.soggettiestinti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.quadrost).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.quadrosv).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.testatasx).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.quadrosy).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.quadrost2).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.liquidazioneiva).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.gptimbrature).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.aziendeparcellazione).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.movimentiparcellazione).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			// movimentiparcellazione refers to aziende twice: through IdAzienda on the line above
			// and through IdCliente here. Each link has its own pair of navigations, so EF builds
			// two separate relationships instead of failing on an ambiguous one.
			modelBuilder.HasMany(z => z.movimentiparcellazione_IdCliente).WithOne(z => z.aziende_IdCliente).HasForeignKey(z => z.IdCliente);
			modelBuilder.HasMany(z => z.parcella).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			// parcella follows the same two-key pattern. One aziende row can be reached through
			// IdAzienda in some parcella rows and through IdCliente in others, and the two
			// collections are filled separately.
			modelBuilder.HasMany(z => z.parcella_IdCliente).WithOne(z => z.aziende_IdCliente).HasForeignKey(z => z.IdCliente);
			modelBuilder.HasMany(z => z.dgparcellazione).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.frontespiziocu).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.spesometro).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.ceebilancio).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			// pacchetti, and cedolinicommittenti below, switch back to IdAziende as their key
			// name.
			modelBuilder.HasMany(z => z.pacchetti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.budgetcontabvalori).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.tabellafe).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.quadrosyesteri).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.cedolinicommittenti).WithOne(z => z.aziende).HasForeignKey(z => z.IdAziende);
			modelBuilder.HasMany(z => z.condominiscale).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.condominitabelle).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			modelBuilder.HasMany(z => z.condominiquote).WithOne(z => z.aziende).HasForeignKey(z => z.IdAzienda);
			// These three types use IdCondominio as their key to aziende, so an IdCondominio value
			// must be the key of an aziende row. The name differs from the IdAzienda used by
			// condominiscale and the two lines after it.
			modelBuilder.HasMany(z => z.condominipreventivo).WithOne(z => z.aziende).HasForeignKey(z => z.IdCondominio);
			modelBuilder.HasMany(z => z.condominimovimenti).WithOne(z => z.aziende).HasForeignKey(z => z.IdCondominio);
			modelBuilder.HasMany(z => z.condominiconsuntivo).WithOne(z => z.aziende).HasForeignKey(z => z.IdCondominio);
			// MAX LENGHT DEI TESTI (solo ove richiesto)
			modelBuilder.Property(x => x.CapitalprineVane).HasPrecision(10, 2);
		}
	
    }
}
