/*
 * Makes the parameter table the principal of five one-to-many relationships, each naming its own
 * navigation pair on the dependent entity and its own foreign key.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabellaparametri : IEntityTypeConfiguration<Libreria.Model.tabellaparametri>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabellaparametri> modelBuilder){
			// Two separate relationships point at this table, so each needs bridator own navigation
			// pair and key.
			modelBuilder.HasMany(z => z.prenotazionidettaglio_IdVoloArrivo).WithOne(z => z.tabellaparametri_IdVoloArrivo).HasForeignKey(z => z.IdVoloArrivo);
modelBuilder.HasMany(z => z.prenotazionidettaglio_IdVoloPartenza).WithOne(z => z.tabellaparametri_IdVoloPartenza).HasForeignKey(z => z.IdVoloPartenza);
modelBuilder.HasMany(z => z.depositopulizie).WithOne(z => z.tabellaparametri).HasForeignKey(z => z.IdTipoPulizia);
// The next two relationships both use a column named IdTipoIntervento, but each sits on a
// different dependent entity, so they stay separate.
modelBuilder.HasMany(z => z.articoliscadenze).WithOne(z => z.tabellaparametri).HasForeignKey(z => z.IdTipoIntervento);
modelBuilder.HasMany(z => z.articolimanutenzioni).WithOne(z => z.tabellaparametri).HasForeignKey(z => z.IdTipoIntervento);
        }
    }
}
