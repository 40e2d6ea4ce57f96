/*
 * Links each partitescadenze row to three parents and two dependent collections, and sets the
 * precision of its amount. The partiteincassi link repeats the one declared in that entity's own
 * configuration. EF Core merges the two only while navigations and foreign key agree on both
 * sides.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Configures a due date, tying it to bridator parent record, an effect and the ledger entry for an
    /// unpaid item.
    /// </summary>
    public class partitescadenze :
        IEntityTypeConfiguration<Libreria.Model.partitescadenze>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.partitescadenze> modelBuilder)
        {
            modelBuilder
                .HasOne( z => z.partite)
                .WithMany( z => z.partitescadenze)
                .HasForeignKey( z => z.IdPartite);

            modelBuilder
                .HasOne( z => z.effetti)
                .WithMany( z => z.partitescadenze)
                .HasForeignKey( z => z.IdEffetto);

            // IdPrimaNotaInsoluto does not follow the name EF Core would infer from the primanota
            // navigation, so the key has to be named here.
            modelBuilder
                .HasOne( z => z.primanota)
                .WithMany( z => z.partitescadenze)
                .HasForeignKey( z => z.IdPrimaNotaInsoluto);

            modelBuilder
                .HasMany( z => z.partiteincassi)
                .WithOne( z => z.partitescadenze)
                .HasForeignKey( z => z.IdScadenza);

            modelBuilder
                .HasMany( z => z.movimentiapparticoli)
                .WithOne( z => z.partitescadenze)
                .HasForeignKey( z => z.IdPartitaScadenza);

            // At 10 digits with 2 decimals, this allows up to 99,999,999.99, the same range as
            // Importo on partiteincassi.
            modelBuilder.Property(x=>x.Importo)
                .HasPrecision(10, 2);
            
        }
    }
}
