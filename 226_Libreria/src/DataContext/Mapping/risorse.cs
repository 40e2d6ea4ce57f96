/*
 * Configures the risorse entity's relationships and two decimal columns for EF Core. Five parent
 * lookups are declared with HasOne, each through its own Id foreign key. The remaining calls
 * attach child tables that point back through keys such as IdRisorsa, IdRisorse or IdSala. Some of
 * these relationships are also declared from the other side in the reparti and
 * risorsecaratteristiche configurations, so navigation and key names must match across those
 * files.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;
using System.ComponentModel.DataAnnotations;
using System.Reflection.Emit;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Central resource mapping, covering rooms, halls and other bookable items, with bridator parent
    /// lookups and all dependent tables.
    /// </summary>
    public class risorse : IEntityTypeConfiguration<Model.risorse>
    {
        public void Configure(EntityTypeBuilder<Model.risorse> modelBuilder)
        {

            modelBuilder.HasOne(z => z.strutturericettive).WithMany(z => z.risorse).HasForeignKey(z => z.IdStrutturaRicettiva);
            modelBuilder.HasOne(z => z.tipologierisorse).WithMany(z => z.risorse).HasForeignKey(z => z.IdTipologieRisorse);
            // This is the same relationship as the risorse collection in the reparti
            // configuration, seen from the child side.
            modelBuilder.HasOne(z => z.reparti).WithMany(z => z.risorse).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.risorse).HasForeignKey(z => z.IdAnnotazioni);
            modelBuilder.HasOne(z => z.ctrhotel).WithMany(z => z.risorse).HasForeignKey(z => z.IdCtrhotel);
            modelBuilder.HasMany(z => z.articoli).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.prenotazionirisorse).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.stampantiruoli).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            // Two relationships target the same child type, so each needs bridator own named navigation
            // pair and key; otherwise EF Core cannot tell the start room from the end room.
            modelBuilder.HasMany(z => z.camerierepiani_IdCameraInizio).WithOne(z => z.risorse_IdCameraInizio).HasForeignKey(z => z.IdCameraInizio);
            modelBuilder.HasMany(z => z.camerierepiani_IdCameraFine).WithOne(z => z.risorse_IdCameraFine).HasForeignKey(z => z.IdCameraFine);
            modelBuilder.HasMany(z => z.rapportopiani).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.puntiaddebito).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorse);
            modelBuilder.HasMany(z => z.interfacciamenti).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            // interfacciamenti references risorse twice, through IdRisorsa and IdAltraRisorsa, and
            // the suffixed navigation pair keeps the second key apart from the first.
            modelBuilder.HasMany(z => z.interfacciamenti_IdAltraRisorsa).WithOne(z => z.risorse_IdAltraRisorsa).HasForeignKey(z => z.IdAltraRisorsa);
            modelBuilder.HasMany(z => z.interni).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.raccordihotelmovimenti).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorse);
            modelBuilder.HasMany(z => z.ospitiparcheggio).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.tecnicirisorse).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.housekeeping).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            // For both matrimonicontatti and matrimonieventi the key is IdSala, not IdRisorsa.
            modelBuilder.HasMany(z => z.matrimonicontatti).WithOne(z => z.risorse).HasForeignKey(z => z.IdSala);
            modelBuilder.HasMany(z => z.matrimonieventi).WithOne(z => z.risorse).HasForeignKey(z => z.IdSala);
            modelBuilder.HasMany(z => z.housekeepingsettoririsorse).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            modelBuilder.HasMany(z => z.preventiviimpegno).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);
            // The risorsecaratteristiche configuration declares this relationship from the other
            // end with the same navigations and key.
            modelBuilder.HasMany(z => z.risorsecaratteristiche).WithOne(z => z.risorse).HasForeignKey(z => z.IdRisorsa);


            // HasPrecision(3, 2) allows three digits, two of them after the point, so
            // ImportoCoperto reaches at most 9.99 in magnitude, and a value such as 10.00 would
            // need a wider precision.
            modelBuilder.Property(x => x.ImportoCoperto).HasPrecision(3, 2);
            // Precision (4, 2) leaves two integer digits, so PercentualeServizio holds at most
            // 99.99, which stops short of 100.
            modelBuilder.Property(x => x.PercentualeServizio).HasPrecision(4, 2);
        }
    }
}
