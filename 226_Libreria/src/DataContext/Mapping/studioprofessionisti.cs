/*
 * Places studioprofessionisti as a child of both studio and anagrafica, and as the parent of
 * aziendestudio and studioedilizia rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class studioprofessionisti : IEntityTypeConfiguration<Libreria.Model.studioprofessionisti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.studioprofessionisti> modelBuilder)
    {
        // This is the same relationship as the HasMany over studioprofessionisti in studio's
        // mapping, seen from this side.
        modelBuilder
           .HasOne(z => z.studio)
           .WithMany(z => z.studioprofessionisti)
           .HasForeignKey(z => z.IdStudio);

        modelBuilder
           .HasOne(z => z.anagrafica)
           .WithMany(z => z.studioprofessionisti)
           .HasForeignKey(z => z.IdAnagrafica);

        // aziendestudio points back here through IdProfessionista, while its link to studio uses
        // IdStudio.
        modelBuilder
            .HasMany(z => z.aziendestudio)
            .WithOne(z => z.studioprofessionisti)
            .HasForeignKey(z => z.IdProfessionista);

        modelBuilder
            .HasMany(z => z.studioedilizia)
            .WithOne(z => z.studioprofessionisti)
            .HasForeignKey(z => z.IdStudioProfessionista);
    }
}
