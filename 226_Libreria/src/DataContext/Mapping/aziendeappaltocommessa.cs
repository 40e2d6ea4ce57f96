/*
 * Declares how EF Core links the work-order entity to its contract, to an entity of aziendeenti
 * and to a site record, and then to the eleven kinds of dependent rows that point back to it.
 * Every call pairs a navigation on this side with the matching collection or reference on the
 * other type, and the named foreign key property must exist on the dependent entity. The
 * aziendeappalto mapping configures the contract-to-work-order link from the opposite end, so both
 * must keep naming the same navigations and key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeappaltocommessa : IEntityTypeConfiguration<Libreria.Model.aziendeappaltocommessa>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeappaltocommessa> modelBuilder)
        {
            // Mirrors the HasMany on aziendeappaltocommessa in the aziendeappalto mapping; if
            // either side changes navigation or key name, EF Core sees two conflicting
            // relationships.
            modelBuilder.HasOne(z => z.aziendeappalto).WithMany(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAziendaAppalto);
            modelBuilder.HasOne(z => z.aziendeenti).WithMany(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAziendeEnti);
            // The key property is plain Cantiere, with no Id prefix, and it points at the primary
            // key of aziendecantieri.
            modelBuilder.HasOne(z => z.aziendecantieri).WithMany(z => z.aziendeappaltocommessa).HasForeignKey(z => z.Cantiere);
            // Dependents use different foreign key names (IdCommessa, IdCommesse,
            // IdAppaltoCommessa). Each must match the property on bridator own entity.
            modelBuilder.HasMany(z => z.rapportilavorovarianti).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdCommessa);
            modelBuilder.HasMany(z => z.datiedililavorocantiere).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdCommessa);
            modelBuilder.HasMany(z => z.cedolinicommesse).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdCommessa);
            modelBuilder.HasMany(z => z.sezionaliiva).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAppaltoCommessa);
            // Rows of primanota, corrispettiviconti and cespitianagrafica also point at
            // aziendeattivita through a separate key, so one row can carry both links.
            modelBuilder.HasMany(z => z.primanota).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasMany(z => z.movimenticosti).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasMany(z => z.corrispettiviconti).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasMany(z => z.raccordihotel).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdAppaltoCommessa);
            modelBuilder.HasMany(z => z.cespitianagrafica).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdCommessa);
            modelBuilder.HasMany(z => z.presenzecommesse).WithOne(z => z.aziendeappaltocommessa).HasForeignKey(z => z.IdCommesse);
        }
    }
}
