/*
 * Maps cedolinicorpo rows for Entity Framework Core, linking each to one cedolini record through
 * IdCedolini and one vocipaga record through IdVoce, and fixes the precision of four decimal
 * amounts.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class cedolinicorpo : IEntityTypeConfiguration<Model.cedolinicorpo>
{
    public void Configure(EntityTypeBuilder<Model.cedolinicorpo> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.cedolini)
            .WithMany(z => z.cedolinicorpo)
            .HasForeignKey(z => z.IdCedolini);

        modelBuilder.HasOne(z => z.vocipaga)
            .WithMany(z => z.cedolinicorpo)
            .HasForeignKey(z => z.IdVoce);
        
        // Precision 9 with scale 2 leaves seven integer digits, so the largest value is
        // 9999999.99, while the precision-8 columns stop at 999999.99.
        modelBuilder.Property(x => x.DatoBase).HasPrecision(9, 2);
        modelBuilder.Property(x => x.Moltiplicatore).HasPrecision(8, 2);
        modelBuilder.Property(x => x.Prodotto).HasPrecision(9, 2);
        modelBuilder.Property(x => x.ResiduoRateo).HasPrecision(8, 2);
        
    }
}
