/*
 * Tells EF Core how the contract entity links to its company, person, union profile, pension-fund
 * profile and treasury activity, and to its many dependent tables, then sets the SQL decimal
 * precision and scale for its amount and month-count columns. Each HasOne or HasMany chain names
 * the navigation on both classes plus the foreign key property, so those members must exist with
 * exactly these names on both entity classes.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Microsoft.VisualBasic;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// EF Core configuration for the employment contract entity; it is the principal side of every
    /// child collection mapped below, so each child row carries bridator contract's key.
    /// </summary>
    public class rapportilavoro : IEntityTypeConfiguration<Model.rapportilavoro>
    {
        /// <summary>
        /// Runs while EF Core builds the model, not on each query, so any change here changes the
        /// database schema EF Core expects to find.
        /// </summary>
        public void Configure(EntityTypeBuilder<Model.rapportilavoro> modelBuilder)
        {

            // In each HasOne chain this entity is the dependent: the Id property named in
            // HasForeignKey lives on the contract row and points at the parent, and the parent's
            // rapportilavoro collection lists its contracts.
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.rapportilavoro).HasForeignKey(z => z.IdAzienda);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.rapportilavoro).HasForeignKey(z => z.IdAnagrafica);
            modelBuilder.HasOne(z => z.sindacatiprofili).WithMany(z => z.rapportilavoro).HasForeignKey(z => z.IdProfiloSindacato);
            modelBuilder.HasOne(z => z.fondipensioneprofili).WithMany(z => z.rapportilavoro).HasForeignKey(z => z.IdProfiloFondo);
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.rapportilavoro).HasForeignKey(z => z.IdAttivitaTesoreria);
            // From here on the roles flip: the contract is the principal and each child class
            // holds the key back to it. Some of these links are also declared from the child side,
            // as rapportilavoroanf does below, and both declarations must name the same
            // navigations and key to describe one relationship.
            modelBuilder.HasMany(z => z.rapportilavorovarianti).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.rapportilavorodatiannuali).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.rapportilavororatei).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            // Child classes spell the key in two ways, IdRapportiLavoro here and IdRapportoLavoro
            // on others, and each lambda must name the property its own class declares.
            modelBuilder.HasMany(z => z.presenze).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.cedolinieventi).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.giustificativiassenze).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.prospetticontabili).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.datiedililavoratore).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.acconticedolini).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.noteweb).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.dgpresenze).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.gprapportilavoro).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.gpdatigiornalieri).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.rapportilavoroincentivi).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.presenzecommesse).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.rapportilavoroanf).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.rapportilavoronote).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasMany(z => z.presenzeriposi).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportiLavoro);
            modelBuilder.HasMany(z => z.ferieassoggettate).WithOne(z => z.rapportilavoro).HasForeignKey(z => z.IdRapportoLavoro);

            // HasPrecision(p, s) sets the total digit count and the digits after the point, so (7,
            // 2) holds values up to 99999.99 while (5, 2) on the next lines caps at 999.99.
            modelBuilder.Property(x => x.ArretratiTesoreria).HasPrecision(7, 2);
            modelBuilder.Property(x => x.InteressiArretratiTesoreria).HasPrecision(5, 2);
            modelBuilder.Property(x => x.RiduzioneCtrArretratiTesoreria).HasPrecision(5, 2);
            modelBuilder.Property(x => x.AccantonamentoAzienda2000).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoFondi2000).HasPrecision(8, 2);
            // Scale 3 keeps three decimals: (6, 3) stores up to 999.999, so a value such as 12.375
            // is kept exactly where scale 2 would round it.
            modelBuilder.Property(x => x.MesiAnzianita2000TempoParziale).HasPrecision(6, 3);
            modelBuilder.Property(x => x.MesiAnzianita2000TempoParzialeUtili).HasPrecision(6, 3);
            modelBuilder.Property(x => x.AccantonamentoFondi2006).HasPrecision(8, 2);
            modelBuilder.Property(x => x.FAgricoliImporto).HasPrecision(6, 2);
            modelBuilder.Property(x => x.FAgricoliImportoStr).HasPrecision(5, 2);
            modelBuilder.Property(x => x.IncentivoImporto).HasPrecision(7, 2);
            modelBuilder.Property(x => x.IncentivoArretrati).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoExtra).HasPrecision(5, 2);
            // (8, 2) gives the widest range in this list, up to 999999.99.
            modelBuilder.Property(x => x.CompensoTirocinio).HasPrecision(8, 2);
            modelBuilder.Property(x => x.IncentivoImporto2).HasPrecision(7, 2);
            modelBuilder.Property(x => x.IncentivoArretrati2).HasPrecision(7, 2);
            modelBuilder.Property(x => x.PercentualeTFR).HasPrecision(5, 2);
            modelBuilder.Property(x => x.RestituzioneDecontribuzioneSUD).HasPrecision(8, 2);
            modelBuilder.Property(x => x.InpdapAspettativaSindacaleL30070).HasPrecision(5, 2);
        }

    }
}
