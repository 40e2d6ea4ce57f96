/*
 * Maps puntiaddebitopresenze for EF Core as a row tied to one puntiaddebito and one
 * prenotazionicomponenti row.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{

    public class puntiaddebitopresenze : IEntityTypeConfiguration<Libreria.Model.puntiaddebitopresenze>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.puntiaddebitopresenze> modelBuilder)
        {
            modelBuilder.HasOne(z => z.puntiaddebito).WithMany(z => z.puntiaddebitopresenze).HasForeignKey(z => z.IdPuntiAddebito);
            // The key into prenotazionicomponenti is IdComponente. It is not named after that
            // table, so it has to be stated here.
            modelBuilder.HasOne(z => z.prenotazionicomponenti).WithMany(z => z.puntiaddebitopresenze).HasForeignKey(z => z.IdComponente);
        }
    }
}
