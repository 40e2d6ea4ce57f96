/*
 * Describes the relationships of a company activity: five parent links (company, entibilaterali,
 * site, ritenuteenti and cost centre) and fifteen collections of dependent records across payroll,
 * accounting, deposits and fixed assets. The entity is a hub, and several dependents are also
 * linked to aziendeappaltocommessa by a second key. Foreign key names differ from one dependent to
 * the next, so each must match its model property exactly.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeattivita : IEntityTypeConfiguration<Libreria.Model.aziendeattivita>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeattivita> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendeattivita).HasForeignKey(z => z.IdAziende);
            // With no HasPrincipalKey call, EntiBilateraliSigla is matched against the primary key
            // of entibilaterali, so its type must equal that key's type.
            modelBuilder.HasOne(z => z.entibilaterali).WithMany(z => z.aziendeattivita).HasForeignKey(z => z.EntiBilateraliSigla);
            modelBuilder.HasOne(z => z.aziendesedi).WithMany(z => z.aziendeattivita).HasForeignKey(z => z.IdSede);
            modelBuilder.HasOne(z => z.ritenuteenti).WithMany(z => z.aziendeattivita).HasForeignKey(z => z.IdRitenuteEnti);
            modelBuilder.HasOne(z => z.centricosto).WithMany(z => z.aziendeattivita).HasForeignKey(z => z.IdCentroCosto);
            modelBuilder.HasMany(z => z.aziendeattivitadatiannuali).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            // Employment records link through IdAttivitaTesoreria, while their variants on the
            // next line use IdAziendeAttivita; the two are separate columns.
            modelBuilder.HasMany(z => z.rapportilavoro).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivitaTesoreria);
            modelBuilder.HasMany(z => z.rapportilavorovarianti).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAziendeAttivita);
            // The same relationship is declared from the join entity in the
            // aziendeattivitacontratti mapping, and both declarations must agree.
            modelBuilder.HasMany(z => z.aziendeattivitacontratti).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.aziendeattivitaenti).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.deposito).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAziendeAttivita);
            modelBuilder.HasMany(z => z.strutturericettive).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.prospetticontabili).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAziendeAttivita);
            // The key here is IdAziendaAttivita, in the singular, unlike the IdAziendeAttivita
            // used by the other dependents.
            modelBuilder.HasMany(z => z.partite).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAziendaAttivita);
            modelBuilder.HasMany(z => z.primanota).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.corrispettivi).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.corrispettiviconti).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.effetti).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAziendeAttivita);
            modelBuilder.HasMany(z => z.intrastat).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasMany(z => z.cespitianagrafica).WithOne(z => z.aziendeattivita).HasForeignKey(z => z.IdAttivita);
        }
    }
}
