/*
 * Configures strutturericettive as the child of an aziende row and an aziendeattivita row, and as
 * the parent of many one-to-many collections. Most children join on IdStrutturaRicettiva;
 * matrimonicontatti, matrimonieventi and strutturericettiveinterfacciamenti join on IdStruttura.
 * Several of these relationships are also declared from the child side in other mapping classes,
 * and EF Core merges the two declarations into one relationship. Three decimal columns for the
 * stay-tax figures get narrow precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
/// <summary>
/// Central hub for a facility: links to bridator company and activity, plus every child collection keyed
/// by the facility id.
/// </summary>
public class strutturericettive : IEntityTypeConfiguration<Libreria.Model.strutturericettive>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.strutturericettive> modelBuilder)
    {
        // IdAzienda on the facility holds the key of its aziende row.
        modelBuilder
           .HasOne(z => z.aziende)
           .WithMany(z => z.strutturericettive)
           .HasForeignKey(z => z.IdAzienda);

        // IdAttivita holds the key of the linked aziendeattivita row.
        modelBuilder
           .HasOne(z => z.aziendeattivita)
           .WithMany(z => z.strutturericettive)
           .HasForeignKey(z => z.IdAttivita);

        // From here on the facility is the principal end, and each child carries the foreign key.
        // Renaming IdStrutturaRicettiva means changing every block below that uses it.
        modelBuilder
           .HasMany(z => z.servizireparti)
           .WithOne(z => z.strutturericettive)
           .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
           .HasMany(z => z.risorse)
           .WithOne(z => z.strutturericettive)
           .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
           .HasMany(z => z.prenotazioni)
           .WithOne(z => z.strutturericettive)
           .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.schedeps)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.strutturericettivechiusure)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

      
        modelBuilder
           .HasMany(z => z.cassa)
           .WithOne(z => z.strutturericettive)
           .HasForeignKey(z => z.IdStrutturaRicettiva);

        // This relationship and the next are repeated from the child side in struttureperioditassa
        // and struttureesenzionitassa. Both places must stay identical to describe a single
        // relationship.
        modelBuilder
          .HasMany(z => z.struttureperioditassa)
          .WithOne(z => z.strutturericettive)
          .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.struttureesenzionitassa)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.pastierogati)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.camerierepiani)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.budgethotel)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

        modelBuilder
         .HasMany(z => z.raccordihotel)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStrutturaRicettiva);

        // This block and the next two use IdStruttura, not IdStrutturaRicettiva, as the foreign
        // key.
        modelBuilder
         .HasMany(z => z.matrimonicontatti)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStruttura);

        modelBuilder
         .HasMany(z => z.matrimonieventi)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStruttura);

        modelBuilder
         .HasMany(z => z.strutturericettiveinterfacciamenti)
         .WithOne(z => z.strutturericettive)
         .HasForeignKey(z => z.IdStruttura);

        // (3, 2) allows at most 9.99, so an amount of 10.00 or more does not fit.
        modelBuilder.Property(x => x.ImportoTassaSoggiorno).HasPrecision(3, 2);
        // (4, 2) allows values up to 99.99, so 100 is out of range.
        modelBuilder.Property(x => x.PercentualeTassaSoggiornoDopoMax).HasPrecision(4, 2);
        // Same (3, 2) limit of 9.99 as ImportoTassaSoggiorno.
        modelBuilder.Property(x => x.ImportoTassaSoggiornoPrecedente).HasPrecision(3, 2);
    }
}
