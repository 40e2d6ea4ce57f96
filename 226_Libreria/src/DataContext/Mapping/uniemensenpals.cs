using Libreria.Model;

using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Header of the fund declaration: it links to a company and to a company-fund row, and owns
    /// bridator detail rows.
    /// </summary>
    public class uniemensenpals : IEntityTypeConfiguration<Libreria.Model.uniemensenpals>
    {

        public void Configure(EntityTypeBuilder<Libreria.Model.uniemensenpals> modelBuilder)
        {
            // IdAzienda and IdAziendaEnti are separate keys, so nothing here forces the two
            // parents to agree.
            modelBuilder
                .HasOne(z => z.aziende)
                .WithMany(z => z.uniemensenpals)
                .HasForeignKey(z => z.IdAzienda);

            modelBuilder
                .HasOne(z => z.aziendeenti)
                .WithMany(z => z.uniemensenpals)
                .HasForeignKey(z => z.IdAziendaEnti);

            // Detail rows reference the header through IdTestata, the same key named in the detail
            // configuration.
            modelBuilder
                .HasMany(z => z.uniemensenpalsdettaglio)
                .WithOne(z => z.uniemensenpals)
                .HasForeignKey(z => z.IdTestata);
        }
    }
}
