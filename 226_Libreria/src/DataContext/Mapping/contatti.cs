/*
 * Maps contatti as a dependent of both trattative and tecnici, joined through IdTrattative and
 * IdTecnici. It sets no precision or key of its own.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class contatti : IEntityTypeConfiguration<Libreria.Model.contatti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.contatti> modelBuilder)
    {

        modelBuilder.HasOne(z => z.trattative).WithMany(z => z.contatti).HasForeignKey(z => z.IdTrattative);
        modelBuilder.HasOne(z => z.tecnici).WithMany(z => z.contatti).HasForeignKey(z => z.IdTecnici);

    }
}
