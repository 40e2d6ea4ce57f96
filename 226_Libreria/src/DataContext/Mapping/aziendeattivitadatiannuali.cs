/*
 * Configures an activity's yearly data: a link to the activity, two separate links to anagrafica
 * (obliged party and delegate) and the decimal precision of four rate or amount columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class aziendeattivitadatiannuali : IEntityTypeConfiguration<Libreria.Model.aziendeattivitadatiannuali>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.aziendeattivitadatiannuali> modelBuilder)
        {
            modelBuilder.HasOne(z => z.aziendeattivita).WithMany(z => z.aziendeattivitadatiannuali).HasForeignKey(z => z.IdAttivita);
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.aziendeattivitadatiannuali).HasForeignKey(z => z.IdAnagraficaObbligato);
            // A second anagrafica link needs its own navigation pair; reusing the first would
            // merge the two keys into one relationship.
            modelBuilder.HasOne(z => z.anagrafica_IdAnagraficaDelegato).WithMany(z => z.aziendeattivitadatiannuali_IdAnagraficaDelegato).HasForeignKey(z => z.IdAnagraficaDelegato);
            // Precision 4 with scale 2 allows at most 99.99; the next lines allow 999.99,
            // 99999999.99 and 9.99.
            modelBuilder.Property(x => x.ForfetizzazioneIVA).HasPrecision(4, 2);
            modelBuilder.Property(x => x.ProRata).HasPrecision(5, 2);
            modelBuilder.Property(x => x.PlafonAnnuo).HasPrecision(10, 2);
            modelBuilder.Property(x => x.AliquotaIRAP).HasPrecision(3, 2);
        }
    }
}
