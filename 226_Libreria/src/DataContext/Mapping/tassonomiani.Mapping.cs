/*
 * Makes tassonomiani the principal of two one-to-many relationships, each keyed by a differently
 * named column: IdTassonomia on tassonomiabilanciesercizi and IdTassonomiaNi on
 * tassonomianiesercizio.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tassonomiani : IEntityTypeConfiguration<Libreria.Model.tassonomiani>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tassonomiani> modelBuilder){
modelBuilder.HasMany(z => z.tassonomiabilanciesercizi).WithOne(z => z.tassonomiani).HasForeignKey(z => z.IdTassonomia);
modelBuilder.HasMany(z => z.tassonomianiesercizio).WithOne(z => z.tassonomiani).HasForeignKey(z => z.IdTassonomiaNi);
        }
    }
}
