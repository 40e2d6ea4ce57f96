/*
 * Links each daily detail row to its gpdatigiornalieri record and to a presenzecodici row. The
 * first link mirrors the HasMany in the daily record's mapping and uses the same
 * IdGPDatiGiornalieri key.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gpdatigiornalieridettaglio : IEntityTypeConfiguration<Libreria.Model.gpdatigiornalieridettaglio> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gpdatigiornalieridettaglio> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.gpdatigiornalieri>(z => z.gpdatigiornalieri)
                 .WithMany(z => z.gpdatigiornalieridettaglio)
                 .HasForeignKey(z => z.IdGPDatiGiornalieri);

            // presenzecodici is also the parent of giustificativiassenze and
            // gpcodiciorariodettaglio rows, through a key with the same name.
            modelBuilder.HasOne<Libreria.Model.presenzecodici>(z => z.presenzecodici)
                 .WithMany(z => z.gpdatigiornalieridettaglio)
                 .HasForeignKey(z => z.IdPresenzeCodici);
        }
    }
}
