/*
 * Declares the reparti entity's foreign-key relationships for EF Core: two parents, deposito
 * through Deposito and schedecontabili through Sottoconto, and eleven child collections that point
 * back by foreign key. Configure adds only relationships, with no keys, column types or
 * precisions, and takes effect when this configuration is applied to a ModelBuilder.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.ComponentModel.DataAnnotations;
using System.Reflection.Emit;
namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps a department to bridator warehouse and ledger account, and to every charge, booking, cash
    /// and budget row that points back to it by foreign key.
    /// </summary>
    public class reparti : IEntityTypeConfiguration<Model.reparti>
    {
        public void Configure(EntityTypeBuilder<Model.reparti> modelBuilder)
        {

            // Naming both ends ties the deposito.reparti collection to this same Deposito key
            // instead of leaving the pairing to convention.
            modelBuilder.HasOne(z => z.deposito).WithMany(z => z.reparti).HasForeignKey(z => z.Deposito);
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.reparti).HasForeignKey(z => z.Sottoconto);
            modelBuilder.HasMany(z => z.servizireparti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            // The risorse configuration declares this relationship again from the child side with
            // the same navigations and IdReparto key, so keep the two in step when renaming
            // either.
            modelBuilder.HasMany(z => z.risorse).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.scontisupplementi).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            // This child's key property is IdReparti, unlike the IdReparto used by the other
            // collections here.
            modelBuilder.HasMany(z => z.ctrhoteladdebiti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparti);
            modelBuilder.HasMany(z => z.prenotazioniaddebiti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.addebiti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.cassadettaglio).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.prenotazionicontireparti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.budgethotel).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasMany(z => z.pacchettiaddebiti).WithOne(z => z.reparti).HasForeignKey(z => z.IdReparto);
        }
    }




}
