/*
 * Maps gestionepuntiaddebito for EF Core with five many-to-one links to parent entities, one
 * one-to-many link to addebiti rows, and a fixed decimal size for the discount column. EF Core
 * calls Configure once while it builds the model, so every link here is in place before any query
 * runs.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping {
    public class gestionepuntiaddebito : IEntityTypeConfiguration<Libreria.Model.gestionepuntiaddebito> {
        public void Configure(EntityTypeBuilder<Libreria.Model.gestionepuntiaddebito> modelBuilder) {
            modelBuilder.HasOne<Libreria.Model.puntiaddebito>(z => z.puntiaddebito)
                 .WithMany(z => z.gestionepuntiaddebito)
                 .HasForeignKey(z => z.IdPuntiAddebito);

            modelBuilder.HasOne<Libreria.Model.prenotazionicomponenti>(z => z.prenotazionicomponenti)
                 .WithMany(z => z.gestionepuntiaddebito)
                 .HasForeignKey(z => z.IdPrenotazioniComponenti);

            // The key IdCameriere points at the tecnici entity, so the key name does not follow
            // the target's name as the other keys here do.
            modelBuilder.HasOne<Libreria.Model.tecnici>(z => z.tecnici)
                 .WithMany(z => z.gestionepuntiaddebito)
                 .HasForeignKey(z => z.IdCameriere);

            modelBuilder.HasOne<Libreria.Model.cassa>(z => z.cassa)
                 .WithMany(z => z.gestionepuntiaddebito)
                 .HasForeignKey(z => z.IdCassa);

            modelBuilder.HasOne<Libreria.Model.canali>(z => z.canali)
                 .WithMany(z => z.gestionepuntiaddebito)
                 .HasForeignKey(z => z.IdCanali);

            modelBuilder.HasMany<Libreria.Model.addebiti>(z => z.addebiti)
                 .WithOne(z => z.gestionepuntiaddebito)
                 .HasForeignKey(z => z.IdGestionePuntiAddebito);

            // Precision 4 with scale 2 keeps two integer digits and two decimals, so 99.99 is the
            // largest value that fits.
            modelBuilder.Property(x => x.ScontoPercentuale).HasPrecision(4, 2);
        }
    }
}
