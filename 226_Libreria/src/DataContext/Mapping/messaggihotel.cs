/*
 * Maps messaggihotel so each row belongs, through IdPrenotazioniComponenti, to one
 * prenotazionicomponenti row, which lists its messages in the messaggihotel collection.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class messaggihotel : IEntityTypeConfiguration<Model.messaggihotel>
    {
        public void Configure(EntityTypeBuilder<Model.messaggihotel> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.messaggihotel).HasForeignKey(z => z.IdPrenotazioniComponenti);
        }
    }
}
