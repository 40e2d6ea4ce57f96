/*
 * Maps the addebiti entity with eight many-to-one links to parent entities and two one-to-many
 * collections of child rows. It also sets the decimal precision of four columns. Each parent type
 * must expose an addebiti collection, and each child type an addebiti reference, for these lambdas
 * to compile.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class addebiti : IEntityTypeConfiguration<Libreria.Model.addebiti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.addebiti> modelBuilder)
        {
            // Each HasOne names its foreign key explicitly. This is needed where the key name does
            // not follow the navigation name, as with articoli on IdServizi.
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.addebiti).HasForeignKey(z => z.IdPrenotazioniComponenti);
            modelBuilder.HasOne(z => z.prenotazioniaddebiti).WithMany(z => z.addebiti).HasForeignKey(z => z.IdPrenotazioniAddebiti);
            // The navigation is articoli but the key is IdServizi. Renaming either side means
            // updating this line.
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.addebiti).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasOne(z => z.reparti).WithMany(z => z.addebiti).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasOne(z => z.cassa).WithMany(z => z.addebiti).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasOne(z => z.gestionepuntiaddebito).WithMany(z => z.addebiti).HasForeignKey(z => z.IdGestionePuntiAddebito);
            modelBuilder.HasOne(z => z.carteaddebito).WithMany(z => z.addebiti).HasForeignKey(z => z.IdCarteAddebito);
            // IdClifor links each charge to a clifor row, and the clifor type holds the inverse
            // addebiti collection.
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.addebiti).HasForeignKey(z => z.IdClifor);
            // Phone records point back through IdAddebito while annotations use IdAddebiti; the
            // two key names differ and each must match bridator own entity.
            modelBuilder.HasMany(z => z.telefono).WithOne(z => z.addebiti).HasForeignKey(z => z.IdAddebito);
            modelBuilder.HasMany(z => z.addebitiannotazioni).WithOne(z => z.addebiti).HasForeignKey(z => z.IdAddebiti);
            // With precision 6 and scale 2, Quantita goes up to 9,999.99. Valore, Sconto and
            // ScontoEvidenziato use 7,2, which allows up to 99,999.99.
            modelBuilder.Property(x => x.Quantita).HasPrecision(6, 2);
            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Sconto).HasPrecision(7, 2);
            modelBuilder.Property(x => x.ScontoEvidenziato).HasPrecision(7, 2);
        }
    }
}
