/*
 * Links each receipt row to its parent record through IdTabellaFe, matching the relationship the
 * parent's configuration declares from the other end.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabellafericevute : IEntityTypeConfiguration<Libreria.Model.tabellafericevute>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabellafericevute> modelBuilder){
			modelBuilder.HasOne(z => z.tabellafe).WithMany(z => z.tabellafericevute).HasForeignKey(z => z.IdTabellaFe);
        }
    }
}
