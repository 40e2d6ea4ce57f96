/*
 * Maps condominitabellescale as a link between one condominitabelle and one condominiscale,
 * through IdTabella and IdScala.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;

public class condominitabellescale : IEntityTypeConfiguration<Libreria.Model.condominitabellescale>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.condominitabellescale> modelBuilder)
    {

        modelBuilder.HasOne(z => z.condominitabelle).WithMany(z => z.condominitabellescale).HasForeignKey(z => z.IdTabella);
        modelBuilder.HasOne(z => z.condominiscale).WithMany(z => z.condominitabellescale).HasForeignKey(z => z.IdScala);

        // Millesimi holds at most four integer and three decimal digits, for example 1000.000.
        modelBuilder.Property(x => x.Millesimi).HasPrecision(7, 3);
    }
}
