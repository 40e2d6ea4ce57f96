/*
 * Maps prenotazionipagamentionline rows. Each row points to its booking through IdPrenotazione,
 * and its three amount columns get a fixed decimal precision.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionipagamentionline : IEntityTypeConfiguration<Model.prenotazionipagamentionline>
    {
        public void Configure(EntityTypeBuilder<Model.prenotazionipagamentionline> modelBuilder)
        {
            modelBuilder
            .HasOne(z => z.prenotazioni)
            .WithMany(z => z.prenotazionipagamentionline)
            .HasForeignKey(z => z.IdPrenotazione);


            // Eight digits with two after the point, so amounts reach at most 999999.99; the same
            // setting is repeated for the two columns below.
            modelBuilder.Property(x => x.ImportoTransazione)
            .HasPrecision(8, 2);

            modelBuilder.Property(x => x.ImportoPrenotazione)
            .HasPrecision(8, 2);

            modelBuilder.Property(x => x.ImportoNoShow)
            .HasPrecision(8, 2);
        }
    }
}
