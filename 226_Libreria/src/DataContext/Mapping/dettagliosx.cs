/*
 * Configures dettagliosx rows as children of a testatasx header through the foreign key IdTestata,
 * and gives the six numeric columns Colonna2 to Colonna7 the same decimal precision.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class dettagliosx : IEntityTypeConfiguration<Libreria.Model.dettagliosx>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.dettagliosx> modelBuilder)
        {
            // The inverse collection dettagliosx on testatasx lets a header load all of its detail
            // rows.
            modelBuilder.HasOne(z => z.testatasx)
                    .WithMany(z => z.dettagliosx)
                    .HasForeignKey(z => z.IdTestata);

            // Each of the six columns uses precision 9, scale 2: seven integer digits, so values
            // run up to 9999999.99; changing one setting alone makes that column differ from the
            // other five.
            modelBuilder
                     .Property(x => x.Colonna2)
                     .HasPrecision(9, 2);

            modelBuilder
                     .Property(x => x.Colonna3)
                     .HasPrecision(9, 2);

            modelBuilder
                     .Property(x => x.Colonna4)
                     .HasPrecision(9, 2);

            modelBuilder
                     .Property(x => x.Colonna5)
                     .HasPrecision(9, 2);

            modelBuilder
                     .Property(x => x.Colonna6)
                     .HasPrecision(9, 2);

            modelBuilder
                     .Property(x => x.Colonna7)
                     .HasPrecision(9, 2);
        }
    }
}
