/*
 * Maps movimentiapp to clifor, deposito, clifordestinazioni and three tipiincassi rows, plus a
 * second deposito through IdDepositoCarico; it also owns the movimentiapparticoli lines and sets
 * precision for the three incasso amounts.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class movimentiapp : IEntityTypeConfiguration<Model.movimentiapp>
    {
        public void Configure(EntityTypeBuilder<Model.movimentiapp> modelBuilder)
        {
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.movimentiapp).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.movimentiapp).HasForeignKey(z => z.IdDeposito);
            modelBuilder.HasOne(z => z.clifordestinazioni).WithMany(z => z.movimentiapp).HasForeignKey(z => z.IdDestinazione);
            // Three relationships target tipiincassi, so each needs bridator own navigation pair; EF
            // cannot pair them by convention.
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso1).WithMany(z => z.movimentiapp_IdTipoIncasso1).HasForeignKey(z => z.IdTipoIncasso1);
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso2).WithMany(z => z.movimentiapp_IdTipoIncasso2).HasForeignKey(z => z.IdTipoIncasso2);
            modelBuilder.HasOne(z => z.tipiincassi_IdTipoIncasso3).WithMany(z => z.movimentiapp_IdTipoIncasso3).HasForeignKey(z => z.IdTipoIncasso3);
            // deposito is already the target of IdDeposito, so this second link uses its own
            // navigation pair, deposito_IdDepositoCarico with movimentiapp_IdDepositoCarico, to
            // stay distinct.
            modelBuilder.HasOne(z => z.deposito_IdDepositoCarico).WithMany(z => z.movimentiapp_IdDepositoCarico).HasForeignKey(z => z.IdDepositoCarico);
            // The same relationship is declared from the child side in movimentiapparticoli's
            // configuration, with the same IdMovimentiApp key.
            modelBuilder.HasMany(z => z.movimentiapparticoli).WithOne(z => z.movimentiapp).HasForeignKey(z => z.IdMovimentiApp);
            // Precision 7 with scale 2 caps each incasso amount at 99999.99.
            modelBuilder.Property(x => x.ImportoIncasso1).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoIncasso2).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ImportoIncasso3).HasPrecision(7, 2);
        }
    }
}
