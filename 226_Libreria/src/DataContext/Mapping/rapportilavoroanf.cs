/*
 * Maps the ANF entity as a child of a contract, a company entity record and a person, and as the
 * parent of cedolinianf rows keyed by IdRapportilavoroanf. Its two amount columns are stored with
 * precision (6, 2), up to 9999.99.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class rapportilavoroanf : IEntityTypeConfiguration<Model.rapportilavoroanf>
    {
        public void Configure(EntityTypeBuilder<Model.rapportilavoroanf> modelBuilder)
        {
            // Declares from this side the same link that the contract configuration declares with
            // HasMany, so the two must stay in step.
            modelBuilder.HasOne(z => z.rapportilavoro).WithMany(z => z.rapportilavoroanf).HasForeignKey(z => z.IdRapportoLavoro);
            modelBuilder.HasOne(z => z.aziendeenti).WithMany(z => z.rapportilavoroanf).HasForeignKey(z => z.IdAziendaEnte);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.rapportilavoroanf).HasForeignKey(z => z.IdAnagrafica);
            modelBuilder.HasMany(z => z.cedolinianf).WithOne(z => z.rapportilavoroanf).HasForeignKey(z => z.IdRapportilavoroanf);


            modelBuilder.Property(x => x.Importo).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ImportoDL79).HasPrecision(6, 2);
        }
    }
}
