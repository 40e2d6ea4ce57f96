/*
 * Maps each anagraficacarichi row to two parents, an anagraficafamiliari row through IdFamiliare
 * and an anagraficadatiannuali row through IdDatAnnuali, and sets the decimal size of
 * CaricoFiscale.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class anagraficacarichi : IEntityTypeConfiguration<Libreria.Model.anagraficacarichi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficacarichi> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagraficafamiliari>(z => z.anagraficafamiliari)
                .WithMany(z => z.anagraficacarichi)
                .HasForeignKey(z => z.IdFamiliare);

            // The anagraficadatiannuali mapping describes this same relationship from its own
            // side, so both must keep naming IdDatAnnuali as the key.
            modelBuilder
                .HasOne<Libreria.Model.anagraficadatiannuali>(z => z.anagraficadatiannuali)
                .WithMany(z => z.anagraficacarichi)
                .HasForeignKey(z => z.IdDatAnnuali);

            // Precision 5, scale 2 leaves three integer digits, so the largest value is 999.99.
            modelBuilder
                .Property(x => x.CaricoFiscale)
                .HasPrecision(5, 2);

        }
    }
}
