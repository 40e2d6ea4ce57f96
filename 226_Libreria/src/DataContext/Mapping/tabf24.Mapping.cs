/*
 * Makes Codice the primary key in place of any key the conventions would pick, so each Codice
 * value must be unique.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabf24 : IEntityTypeConfiguration<Libreria.Model.tabf24>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabf24> modelBuilder){
			modelBuilder.HasKey(z => z.Codice);
        }
    }
}
