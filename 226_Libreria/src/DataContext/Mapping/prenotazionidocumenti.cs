/*
 * Maps prenotazionidocumenti rows with one relation: each row points to a guest through
 * IdPrenotazioniComponenti, the same pair the guest mapping declares from its side.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionidocumenti : IEntityTypeConfiguration<Model.prenotazionidocumenti>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionidocumenti> modelBuilder)
        {
            modelBuilder
                .HasOne(z => z.prenotazionicomponenti)
                .WithMany(z => z.prenotazionidocumenti)
                .HasForeignKey(z => z.IdPrenotazioniComponenti);
        }
    }
}
