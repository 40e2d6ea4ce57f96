/*
 * Configures centricosto as the shared parent of twelve dependent entity types, such as cedolini,
 * movimentimagazzino, primanota and cespitianagrafica, each holding its own cost centre key. All
 * twelve are declared from the principal side, and no column settings are made for centricosto
 * itself.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class centricosto : IEntityTypeConfiguration<Libreria.Model.centricosto>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.centricosto> modelBuilder)
        {
            modelBuilder.HasMany(z => z.aziendeattivita)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.rapportilavorovarianti)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            // The cedolini rows also carry IdCedoliniTipi, so each payslip references both a cost
            // centre and a cedolinitipi row.
            modelBuilder.HasMany(z => z.cedolini)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.movimentimagazzino)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.prospetticontabili)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.sezionaliiva)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            // The key property here is IdCentrocosto with a lowercase c, unlike the IdCentroCosto
            // used by the other dependents, and it must match the primanota model exactly.
            modelBuilder.HasMany(z => z.primanota)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentrocosto);

            modelBuilder.HasMany(z => z.movimenticosti)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.corrispettiviconti)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.raccordihotel)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            // The raccordihotel and raccordihotelmovimenti types each reference centricosto
            // directly through their own key.
            modelBuilder.HasMany(z => z.raccordihotelmovimenti)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);

            modelBuilder.HasMany(z => z.cespitianagrafica)
                .WithOne(z => z.centricosto)
                .HasForeignKey(z => z.IdCentroCosto);
        }
    }
}
