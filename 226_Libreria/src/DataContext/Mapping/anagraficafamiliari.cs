/*
 * Configures anagraficafamiliari rows, which reference anagrafica twice and own a collection of
 * anagraficacarichi through IdFamiliare.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// A family member row points at two people: the owner and the relative, each with bridator own
    /// navigation pair.
    /// </summary>
    public class anagraficafamiliari : IEntityTypeConfiguration<Libreria.Model.anagraficafamiliari>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.anagraficafamiliari> modelBuilder)
        {
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica)
                .WithMany(z => z.anagraficafamiliari)
                .HasForeignKey(z => z.IdAnagrafica);

            // The relative's link uses the suffixed navigation names. Calling HasOne again with
            // anagrafica and anagraficafamiliari would reconfigure the first relationship instead
            // of adding a second one.
            modelBuilder
                .HasOne<Libreria.Model.anagrafica>(z => z.anagrafica_IdAnagraficaFamiliare)
                .WithMany(z => z.anagraficafamiliari_IdAnagraficaFamiliare)
                .HasForeignKey(z => z.IdAnagraficaFamiliare);

            // This mirrors the IdFamiliare relationship set up in the anagraficacarichi mapping,
            // so change both together.
            modelBuilder
                .HasMany<Libreria.Model.anagraficacarichi>(z => z.anagraficacarichi)
                .WithOne(z => z.anagraficafamiliari)
                .HasForeignKey(z => z.IdFamiliare);

        }
    }
}
