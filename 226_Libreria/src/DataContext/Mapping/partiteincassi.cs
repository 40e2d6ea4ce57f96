/*
 * Maps each partiteincassi row to four parents, each through its own foreign key, and fixes the
 * decimal precision of its two amounts. EF Core runs Configure when this class is applied to the
 * model builder. No IsRequired is set, so whether each link is required follows from whether its
 * key property is nullable.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class partiteincassi :
        IEntityTypeConfiguration<Libreria.Model.partiteincassi>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.partiteincassi> modelBuilder)
        {
            // The partitescadenze configuration declares this same link from the other side with
            // IdScadenza, so both declarations must keep matching navigations and key.
            modelBuilder
                .HasOne( z => z.partitescadenze)
                .WithMany( z => z.partiteincassi)
                .HasForeignKey( z => z.IdScadenza);

            modelBuilder
                .HasOne( z => z.primanotaconti)
                .WithMany( z => z.partiteincassi)
                .HasForeignKey( z => z.IdPrimaNotaConti);

            modelBuilder
                .HasOne( z => z.cassa)
                .WithMany( z => z.partiteincassi)
                .HasForeignKey( z => z.IdCassa);

            modelBuilder
                .HasOne( z => z.condominimovimenti)
                .WithMany( z => z.partiteincassi)
                .HasForeignKey( z => z.IdCondominimovimenti);

            // Precision 10 with scale 2 allows at most 99,999,999.99. Abbuono below, at 8 and 2,
            // tops out at 999,999.99.
            modelBuilder.Property(x=>x.Importo)
                .HasPrecision(10, 2);
            
            modelBuilder.Property(x=>x.Abbuono)
                .HasPrecision(8, 2);
                    
        }
    }
}
