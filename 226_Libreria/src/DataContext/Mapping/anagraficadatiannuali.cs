/*
 * Links each anagraficadatiannuali row to its anagrafica and to its many anagraficacarichi rows,
 * and sets the decimal size of AlqFiscaleFissa.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anagraficadatiannuali : IEntityTypeConfiguration<Libreria.Model.anagraficadatiannuali>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficadatiannuali> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
                .WithMany(z => z.anagraficadatiannuali)
                .HasForeignKey(z => z.IdAnagrafica);

            // The anagraficacarichi mapping configures this relationship from the other end, and
            // the key IdDatAnnuali must match on both sides.
            modelBuilder
                .HasMany<Libreria.Model.anagraficacarichi>(z => z.anagraficacarichi)
                .WithOne(z => z.anagraficadatiannuali)
                .HasForeignKey(z => z.IdDatAnnuali);

            // Precision 4, scale 2 limits the value to 99.99.
            modelBuilder
                .Property(x => x.AlqFiscaleFissa)
                .HasPrecision(4, 2);

        }
    }
}
