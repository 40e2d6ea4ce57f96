using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    /// <summary>
    /// Links each record to bridator studio, registry entry and company, and owns bridator receipts through
    /// IdTabellaFe.
    /// </summary>
    public class tabellafe : IEntityTypeConfiguration<Libreria.Model.tabellafe>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabellafe> modelBuilder){
			modelBuilder.HasOne(z => z.studio).WithMany(z => z.tabellafe).HasForeignKey(z => z.IdStudio);
modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.tabellafe).HasForeignKey(z => z.IdAnagrafica);
modelBuilder.HasOne(z => z.aziende).WithMany(z => z.tabellafe).HasForeignKey(z => z.IdAzienda);
// The same link is also declared from the receipt side; both declarations must name the same key
// and navigations.
modelBuilder.HasMany(z => z.tabellafericevute).WithOne(z => z.tabellafe).HasForeignKey(z => z.IdTabellaFe);
        }
    }
}
