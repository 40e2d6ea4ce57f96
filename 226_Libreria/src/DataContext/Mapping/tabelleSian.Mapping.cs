/*
 * Configures nothing, so the entity is mapped purely by Entity Framework Core conventions when
 * this configuration is applied.
 */
using Microsoft.EntityFrameworkCore;
using Libreria.Model;

namespace Libreria.DataContext.Mapping{
    public class tabellesian : IEntityTypeConfiguration<Libreria.Model.tabellesian>{
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tabellesian> modelBuilder){
        }
    }
}
