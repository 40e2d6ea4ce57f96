/*
 * Links each budgethotel row to four parent rows (structure, department, channel and articoli)
 * through its foreign keys, and sets the column precision of Valore.
 */
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    public class budgethotel : IEntityTypeConfiguration<Libreria.Model.budgethotel>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.budgethotel> modelBuilder)
        {
            #region Modello

            #endregion;

            #region Navigation Property
            modelBuilder.HasOne(z => z.strutturericettive).WithMany(z => z.budgethotel).HasForeignKey(z => z.IdStrutturaRicettiva);
            modelBuilder.HasOne(z => z.reparti).WithMany(z => z.budgethotel).HasForeignKey(z => z.IdReparto);
            // The canali mapping declares this same link from the parent side with the same
            // navigations and key, so the two lines must stay in step.
            modelBuilder.HasOne(z => z.canali).WithMany(z => z.budgethotel).HasForeignKey(z => z.IdCanale);           
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.budgethotel).HasForeignKey(z => z.IdServizio);

            #endregion;

            #region Proprietà di Database
            // Precision 9 with scale 2 leaves seven digits before the point, so the largest Valore
            // that fits is 9999999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(9, 2);
            #endregion;






        }
    }

}
