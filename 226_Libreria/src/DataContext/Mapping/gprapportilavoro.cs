/*
 * Links each gprapportilavoro row to four parents: a contract, a schedule code, a shift and a
 * dgpresenze row. The gpcodiciorario and gpturni links repeat links declared in those entities'
 * mappings, with the same keys.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gprapportilavoro : IEntityTypeConfiguration<Libreria.Model.gprapportilavoro> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gprapportilavoro> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.rapportilavoro>(z => z.rapportilavoro)
                 .WithMany(z => z.gprapportilavoro)
                 .HasForeignKey(z => z.IdRapportiLavoro);

            modelBuilder.HasOne<Libreria.Model.gpcodiciorario>(z => z.gpcodiciorario)
                 .WithMany(z => z.gprapportilavoro)
                 .HasForeignKey(z => z.IdGPCodiciOrario);

            modelBuilder.HasOne<Libreria.Model.gpturni>(z => z.gpturni)
                 .WithMany(z => z.gprapportilavoro)
                 .HasForeignKey(z => z.IdGPTurni);

            // IdDGPresenze joins to dgpresenze, which in turn hangs off gpparametriterminale
            // through its Terminale key.
            modelBuilder.HasOne<Libreria.Model.dgpresenze>(z => z.dgpresenze)
                 .WithMany(z => z.gprapportilavoro)
                 .HasForeignKey(z => z.IdDGPresenze);
        }
    }
}
