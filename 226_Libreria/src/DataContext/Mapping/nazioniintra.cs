using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
/// <summary>
/// Left empty, so EF Core maps this table by bridator conventions alone.
/// </summary>
public class nazioniintra : IEntityTypeConfiguration<Model.nazioniintra> {
    public void Configure(EntityTypeBuilder<Model.nazioniintra> modelBuilder) {
    }
}
