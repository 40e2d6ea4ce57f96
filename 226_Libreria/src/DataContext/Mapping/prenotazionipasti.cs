/*
 * Maps prenotazionipasti rows with a single relation to their booking detail through
 * IdPrenotazioniDettaglio, the same pair the detail mapping declares as its prenotazionipasti
 * collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionipasti : IEntityTypeConfiguration<Model.prenotazionipasti>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionipasti> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.prenotazionidettaglio)
                .WithMany(z => z.prenotazionipasti)
                .HasForeignKey(z => z.IdPrenotazioniDettaglio);
        }
    }
}
