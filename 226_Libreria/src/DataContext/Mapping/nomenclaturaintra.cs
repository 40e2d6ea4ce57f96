using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
/// <summary>
/// Left empty, so EF Core maps this table by bridator conventions alone.
/// </summary>
public class nomenclaturaintra : IEntityTypeConfiguration<Model.nomenclaturaintra> {
    public void Configure(EntityTypeBuilder<Model.nomenclaturaintra> modelBuilder) {
    }
}
