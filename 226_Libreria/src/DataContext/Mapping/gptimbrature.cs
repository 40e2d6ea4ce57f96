/*
 * Ties each gptimbrature row to one aziende row through IdAzienda, and aziende holds the reverse
 * gptimbrature collection. No other relationship or column setting is made here.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gptimbrature : IEntityTypeConfiguration<Libreria.Model.gptimbrature> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gptimbrature> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.aziende>(z => z.aziende)
                 .WithMany(z => z.gptimbrature)
                 .HasForeignKey(z => z.IdAzienda);
        }
    }
}
