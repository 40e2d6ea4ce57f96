/*
 * Makes each tassonomiabilanciesercizi row a dependent of one tassonomiani entry through
 * IdTassonomia, matching the collection declared in the tassonomiani configuration.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tassonomiabilanciesercizi : IEntityTypeConfiguration<Libreria.Model.tassonomiabilanciesercizi>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tassonomiabilanciesercizi> modelBuilder){
			modelBuilder.HasOne(z => z.tassonomiani).WithMany(z => z.tassonomiabilanciesercizi).HasForeignKey(z => z.IdTassonomia);
        }
    }
}
