/*
 * Maps cedolinidmag rows for Entity Framework Core, linking each to one cedolini record through
 * IdCedolini and one aziendeentireferenteunico record, and fixes the precision of three decimal
 * fields.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class cedolinidmag : IEntityTypeConfiguration<Model.cedolinidmag>
{
    public void Configure(EntityTypeBuilder<Model.cedolinidmag> modelBuilder)
    {
        // Relationships

        modelBuilder.HasOne(z => z.cedolini)
            .WithMany(z => z.cedolinidmag)
            .HasForeignKey(z => z.IdCedolini);

        // Each record links to one entity by IdAziendeEntiReferenteUnico, which keeps bridator own list
        // of these records.
        modelBuilder.HasOne(z => z.aziendeentireferenteunico)
            .WithMany(z => z.cedolinidmag)
            .HasForeignKey(z => z.IdAziendeEntiReferenteUnico);
        
        // Precision 4 with scale 2 caps GiorniLavorati at 99.99, OreLavorate at precision 5
        // reaches 999.99, and Retribuzione at precision 6 reaches 9999.99.
        modelBuilder.Property(x => x.GiorniLavorati).HasPrecision(4, 2);
        modelBuilder.Property(x => x.OreLavorate).HasPrecision(5, 2);
        modelBuilder.Property(x => x.Retribuzione).HasPrecision(6, 2);
    }
}
