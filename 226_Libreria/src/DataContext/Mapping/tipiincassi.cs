using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext.Mapping;

namespace Libreria.DataContext.Mapping
{
    public class tipiincassi : IEntityTypeConfiguration<Libreria.Model.tipiincassi>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.tipiincassi> modelBuilder)
        {
            // The payment type's ledger link uses SottocontoContabile as bridator foreign key. A
            // property name other than Id*, like this one, is only recognised as a key because it
            // is stated here.
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.tipiincassi).HasForeignKey(z => z.SottocontoContabile);
            // Every set below points back to the payment type. A delete of a payment type is
            // governed by the delete behaviour of each of these links.
            modelBuilder.HasMany(z => z.anagrafica).WithOne(z => z.tipiincassi).HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder.HasMany(z => z.clifor).WithOne(z => z.tipiincassi).HasForeignKey(z => z.htlIdTipiIncassi);
            // Stock movements have four separate payment-type slots. Each slot needs bridator own pair
            // of navigations and bridator own key, or EF cannot tell the four links apart.
            modelBuilder.HasMany(z => z.movimentimagazzino_IdTipoIncasso01).WithOne(z => z.tipiincassi_IdTipoIncasso01).HasForeignKey(z => z.IdTipoIncasso01);
            modelBuilder.HasMany(z => z.movimentimagazzino_IdTipoIncasso02).WithOne(z => z.tipiincassi_IdTipoIncasso02).HasForeignKey(z => z.IdTipoIncasso02);
            modelBuilder.HasMany(z => z.movimentimagazzino_IdTipoIncasso03).WithOne(z => z.tipiincassi_IdTipoIncasso03).HasForeignKey(z => z.IdTipoIncasso03);
            modelBuilder.HasMany(z => z.movimentimagazzino_IdTipoIncasso04).WithOne(z => z.tipiincassi_IdTipoIncasso04).HasForeignKey(z => z.IdTipoIncasso04);
            modelBuilder.HasMany(z => z.prenotazioni).WithOne(z => z.tipiincassi).HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder.HasMany(z => z.cassaincassi).WithOne(z => z.tipiincassi).HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.tipiincassi).HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder.HasMany(z => z.venditabancomovimenti).WithOne(z => z.tipiincassi).HasForeignKey(z => z.IdTipoIncasso);
            // App movements have three payment-type slots, matched one-to-one by number to
            // IdTipoIncasso1 to 3.
            modelBuilder.HasMany(z => z.movimentiapp_IdTipoIncasso1).WithOne(z => z.tipiincassi_IdTipoIncasso1).HasForeignKey(z => z.IdTipoIncasso1);
            modelBuilder.HasMany(z => z.movimentiapp_IdTipoIncasso2).WithOne(z => z.tipiincassi_IdTipoIncasso2).HasForeignKey(z => z.IdTipoIncasso2);
            modelBuilder.HasMany(z => z.movimentiapp_IdTipoIncasso3).WithOne(z => z.tipiincassi_IdTipoIncasso3).HasForeignKey(z => z.IdTipoIncasso3);
            modelBuilder.HasMany(z => z.condominimovimentipagamenti).WithOne(z => z.tipiincassi).HasForeignKey(z => z.IdTipoIncasso);
        }
    }
}
