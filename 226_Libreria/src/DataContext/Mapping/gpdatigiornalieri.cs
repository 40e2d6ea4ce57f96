/*
 * Places gpdatigiornalieri between a contract, a schedule code and its own detail rows. Each daily
 * record links upward to rapportilavoro and gpcodiciorario and downward to
 * gpdatigiornalieridettaglio.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gpdatigiornalieri : IEntityTypeConfiguration<Libreria.Model.gpdatigiornalieri> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gpdatigiornalieri> modelBuilder) {
            // A daily record belongs to one contract and one schedule code, and owns bridator detail
            // rows through IdGPDatiGiornalieri.
            modelBuilder.HasOne<Libreria.Model.rapportilavoro>(z => z.rapportilavoro)
                 .WithMany(z => z.gpdatigiornalieri)
                 .HasForeignKey(z => z.IdRapportiLavoro);

            // The mappings for gpcodiciorario and gpdatigiornalieridettaglio also declare this
            // link and the one below, so a key renamed here must be renamed there too.
            modelBuilder.HasOne<Libreria.Model.gpcodiciorario>(z => z.gpcodiciorario)
                 .WithMany(z => z.gpdatigiornalieri)
                 .HasForeignKey(z => z.IdGPCodiciOrario);

            modelBuilder.HasMany<Libreria.Model.gpdatigiornalieridettaglio>(z => z.gpdatigiornalieridettaglio)
                 .WithOne(z => z.gpdatigiornalieri)
                 .HasForeignKey(z => z.IdGPDatiGiornalieri);
        }
    }
}
