/*
 * Maps the detail rows of the fund declaration. Each row belongs to one uniemensenpals header
 * through IdTestata. Its six money columns use precision 7 and scale 2, so each holds at most
 * 99999.99. The relationship repeats the one the header declares from its side, with the same
 * navigations and key, so EF Core treats them as one.
 */
using Libreria.Model;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// The full namespace in the generic argument stops it from resolving to this class, which has
    /// the same name.
    /// </summary>
    public class uniemensenpalsdettaglio : IEntityTypeConfiguration<Libreria.Model.uniemensenpalsdettaglio>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensenpalsdettaglio> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.uniemensenpals)
                .WithMany(z => z.uniemensenpalsdettaglio)
                .HasForeignKey(z => z.IdTestata);

            modelBuilder
                .Property(x => x.ImportoRetribuzione)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ImportoAgevolato)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContributoNormale)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContributoAggiuntivo)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.ContributoSolidarieta)
                .HasPrecision(7, 2);

            modelBuilder
                .Property(x => x.TrattenutaPensione)
                .HasPrecision(7, 2);

        }
    }
}
