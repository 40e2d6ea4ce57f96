/*
 * Hangs each carteaddebito under one booking component through IdComponente, makes it the parent
 * of addebiti and cassa rows, and sets the precision of Sconto.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class carteaddebito : IEntityTypeConfiguration<Libreria.Model.carteaddebito>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.carteaddebito> modelBuilder)
        {
            #region Navigation Property
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.carteaddebito).HasForeignKey(z => z.IdComponente);
            modelBuilder.HasMany(z => z.addebiti).WithOne(z => z.carteaddebito).HasForeignKey(z => z.IdCarteAddebito);
            // On cassa the key to the card is named IdCarta, so it must be given here.
            modelBuilder.HasMany(z => z.cassa).WithOne(z => z.carteaddebito).HasForeignKey(z => z.IdCarta);
            #endregion;

            #region Proprietà di Database
            // Precision 5 with scale 2 leaves three digits before the point, so Sconto ranges up
            // to 999.99.
            modelBuilder.Property(x => x.Sconto).HasPrecision(5, 2);
            #endregion;





        }
    }

}
