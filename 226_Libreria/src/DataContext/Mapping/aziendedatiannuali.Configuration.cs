/*
 * Links yearly company data to its aziende row through IdAzienda and sets the column precision of
 * four decimal amounts.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;


namespace Libreria.DataContext.Mapping
{
    public class aziendedatiannuali : IEntityTypeConfiguration<Libreria.Model.aziendedatiannuali>
    {
        public void Configure(EntityTypeBuilder<Model.aziendedatiannuali> modelBuilder)
        {//inverso
            //aziende->aziendedatiannuali
            modelBuilder.HasOne(z => z.aziende).WithMany(z => z.aziendedatiannuali).HasForeignKey(z => z.IdAzienda);

            //decimal
            modelBuilder.Property(x => x.ImportoAnticipatoInail).HasPrecision(8, 2);
            // Precision 13, scale 2 allows up to 99,999,999,999.99 for the two journal totals,
            // against 999,999.99 for the 8, 2 amounts.
            modelBuilder.Property(x => x.GiornaleBollatoDare).HasPrecision(13, 2);
            modelBuilder.Property(x => x.GiornaleBollatoAvere).HasPrecision(13, 2);
            modelBuilder.Property(x => x.ImpostaSostitutivaTesoreria).HasPrecision(8, 2);
        }
    }
}
