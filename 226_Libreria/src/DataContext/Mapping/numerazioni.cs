using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping; 

#nullable disable
/// <summary>
/// Left empty, so EF Core maps the numbering table by bridator conventions alone.
/// </summary>
public class numerazioni : IEntityTypeConfiguration<Model.numerazioni> {
    public void Configure(EntityTypeBuilder<Model.numerazioni> modelBuilder) {
    }
}
