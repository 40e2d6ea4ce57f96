/*
 * Makes tagliecoloritb the principal of every relationship configured here: a self-reference
 * through IdVariante, six keys on articles, and keys on tagliecoloriraggruppamenti,
 * articolitaglie, articolideposito, prezzinettiarticoli and movimentitagliecolori. Most
 * relationships are declared only from this side, while the self-reference and the grouping link
 * are also set from their other end.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tagliecoloritb : IEntityTypeConfiguration<Libreria.Model.tagliecoloritb>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tagliecoloritb> modelBuilder){
			// Self-reference: an entry can point to another entry of this table as bridator variant
			// through IdVariante.
			modelBuilder.HasOne(z => z.tagliecoloritb_IdVariante).WithMany(z => z.tagliecoloritb_IdVariantes).HasForeignKey(z => z.IdVariante);
// Articles reference this table through several keys, so each key gets bridator own navigation pair to
// keep the relationships distinct.
modelBuilder.HasMany(z => z.articoli_tcIdColore).WithOne(z => z.tagliecoloritb_tcIdColore).HasForeignKey(z => z.tcIdColore);
modelBuilder.HasMany(z => z.articoli_tcIdTessuto).WithOne(z => z.tagliecoloritb_tcIdTessuto).HasForeignKey(z => z.tcIdTessuto);
modelBuilder.HasMany(z => z.articoli_tcIdSettore).WithOne(z => z.tagliecoloritb_tcIdSettore).HasForeignKey(z => z.tcIdSettore);
modelBuilder.HasMany(z => z.articoli_tcIdMotivo).WithOne(z => z.tagliecoloritb_tcIdMotivo).HasForeignKey(z => z.tcIdMotivo);
modelBuilder.HasMany(z => z.articoli_tcIdCollezione).WithOne(z => z.tagliecoloritb_tcIdCollezione).HasForeignKey(z => z.tcIdCollezione);
modelBuilder.HasMany(z => z.articoli_tcIdStagione).WithOne(z => z.tagliecoloritb_tcIdStagione).HasForeignKey(z => z.tcIdStagione);
// Same self-reference as the HasOne call above, seen from the principal side; both name the same
// navigations and IdVariante, so if one side changes the other must change with it to keep
// describing one relationship.
modelBuilder.HasMany(z => z.tagliecoloritb_IdVariantes).WithOne(z => z.tagliecoloritb_IdVariante).HasForeignKey(z => z.IdVariante);
// Repeats from this side the link the tagliecoloriraggruppamenti configuration declares, again
// keyed on IdTaglieColoriTb.
modelBuilder.HasMany(z => z.tagliecoloriraggruppamenti).WithOne(z => z.tagliecoloritb).HasForeignKey(z => z.IdTaglieColoriTb);
// Here the foreign key is IdRaggruppamentoTaglie rather than a column named after this table.
modelBuilder.HasMany(z => z.articolitaglie).WithOne(z => z.tagliecoloritb).HasForeignKey(z => z.IdRaggruppamentoTaglie);
// articolideposito refers to this table three times, by IdTaglia, IdVariante and IdColore, and
// each is a separate relationship.
modelBuilder.HasMany(z => z.articolideposito_IdTaglia).WithOne(z => z.tagliecoloritb_IdTaglia).HasForeignKey(z => z.IdTaglia);
modelBuilder.HasMany(z => z.articolideposito_IdVariante).WithOne(z => z.tagliecoloritb_IdVariante).HasForeignKey(z => z.IdVariante);
modelBuilder.HasMany(z => z.articolideposito_IdColore).WithOne(z => z.tagliecoloritb_IdColore).HasForeignKey(z => z.IdColore);
// prezzinettiarticoli likewise refers here three times, by IdRaggruppamentoTaglie, IdColore and
// tcTagliaSovrapprezzo.
modelBuilder.HasMany(z => z.prezzinettiarticoli_IdRaggruppamentoTaglie).WithOne(z => z.tagliecoloritb_IdRaggruppamentoTaglie).HasForeignKey(z => z.IdRaggruppamentoTaglie);
modelBuilder.HasMany(z => z.prezzinettiarticoli_IdColore).WithOne(z => z.tagliecoloritb_IdColore).HasForeignKey(z => z.IdColore);
modelBuilder.HasMany(z => z.prezzinettiarticoli_tcTagliaSovrapprezzo).WithOne(z => z.tagliecoloritb_tcTagliaSovrapprezzo).HasForeignKey(z => z.tcTagliaSovrapprezzo);
// movimentitagliecolori refers here twice, by IdTaglia and IdColore.
modelBuilder.HasMany(z => z.movimentitagliecolori_IdTaglia).WithOne(z => z.tagliecoloritb_IdTaglia).HasForeignKey(z => z.IdTaglia);
modelBuilder.HasMany(z => z.movimentitagliecolori_IdColore).WithOne(z => z.tagliecoloritb_IdColore).HasForeignKey(z => z.IdColore);
        }
    }
}
