/*
 * Maps cassatassasoggiorno rows to their cassa and to a prenotazionicomponenti row through
 * IdPrenotazioniComponenti.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    public class cassatassasoggiorno : IEntityTypeConfiguration<Libreria.Model.cassatassasoggiorno>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cassatassasoggiorno> modelBuilder)
        {
            modelBuilder.HasOne(z => z.cassa).WithMany(z => z.cassatassasoggiorno).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.cassatassasoggiorno).HasForeignKey(z => z.IdPrenotazioniComponenti);
            // Precision (5, 2) limits each row's Valore to 999.99, much narrower than the
            // TassaSoggiorno column on cassa, which allows up to 999999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(5, 2);
        }
    }
}
