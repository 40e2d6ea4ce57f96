/*
 * Ties each tassonomianiesercizio row to one tassonomiani entry through IdTassonomiaNi and to one
 * prospettini entry through IdProspetto; the first link is also declared from the tassonomiani
 * side.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tassonomianiesercizio : IEntityTypeConfiguration<Libreria.Model.tassonomianiesercizio>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tassonomianiesercizio> modelBuilder){
			modelBuilder.HasOne(z => z.tassonomiani).WithMany(z => z.tassonomianiesercizio).HasForeignKey(z => z.IdTassonomiaNi);
modelBuilder.HasOne(z => z.prospettini).WithMany(z => z.tassonomianiesercizio).HasForeignKey(z => z.IdProspetto);
        }
    }
}
