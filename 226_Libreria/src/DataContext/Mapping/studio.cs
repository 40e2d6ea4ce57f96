/*
 * Configures studio as a child of anagrafica and as the parent of six collections: aziende,
 * studioprofessionisti, aziendestudio, liquidazioneiva, spesometro and tabellafe.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class studio : IEntityTypeConfiguration<Libreria.Model.studio>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.studio> modelBuilder)
    {
        modelBuilder
           .HasOne(z => z.anagrafica)
           .WithMany(z => z.studio)
           .HasForeignKey(z => z.IdAnagrafica);

        // The foreign key on aziende is the property named Studio, unlike the IdStudio used by the
        // other children.
        modelBuilder
          .HasMany(z => z.aziende)
          .WithOne(z => z.studio)
          .HasForeignKey(z => z.Studio);

        // The studioprofessionisti mapping declares the same relationship from the child side, so
        // the two declarations must match.
        modelBuilder
            .HasMany(z => z.studioprofessionisti)
            .WithOne(z => z.studio)
            .HasForeignKey(z => z.IdStudio);

        modelBuilder
            .HasMany(z => z.aziendestudio)
            .WithOne(z => z.studio)
            .HasForeignKey(z => z.IdStudio);

        modelBuilder
            .HasMany(z => z.liquidazioneiva)
            .WithOne(z => z.studio)
            .HasForeignKey(z => z.IdStudio);

        modelBuilder
            .HasMany(z => z.spesometro)
            .WithOne(z => z.studio)
            .HasForeignKey(z => z.IdStudio);

        modelBuilder
            .HasMany(z => z.tabellafe)
            .WithOne(z => z.studio)
            .HasForeignKey(z => z.IdStudio);

        // (5, 2) holds values up to 999.99.
        modelBuilder.Property(x => x.AlqSpeseStudio).HasPrecision(5, 2);
    }
}
