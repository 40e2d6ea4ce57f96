/*
 * Configures puntiaddebito for EF Core: each row hangs off one risorse row and one
 * tipipuntiaddebito row, and is the parent of three child tables that all point back through
 * IdPuntiAddebito.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{

    public class puntiaddebito : IEntityTypeConfiguration<Libreria.Model.puntiaddebito>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.puntiaddebito> modelBuilder)
        {
            modelBuilder.HasOne(z => z.risorse).WithMany(z => z.puntiaddebito).HasForeignKey(z => z.IdRisorse);
            modelBuilder.HasOne(z => z.tipipuntiaddebito).WithMany(z => z.puntiaddebito).HasForeignKey(z => z.IdTipiPuntiAddebito);
            // Each child table holds its own IdPuntiAddebito column. By EF Core convention,
            // whether deleting a parent cascades depends on whether that column is nullable in the
            // child's model class.
            modelBuilder.HasMany(z => z.prenotazionirisorse).WithOne(z => z.puntiaddebito).HasForeignKey(z => z.IdPuntiAddebito);
            modelBuilder.HasMany(z => z.gestionepuntiaddebito).WithOne(z => z.puntiaddebito).HasForeignKey(z => z.IdPuntiAddebito);
            // puntiaddebitopresenze configures this same link from its side, so both definitions
            // must match.
            modelBuilder.HasMany(z => z.puntiaddebitopresenze).WithOne(z => z.puntiaddebito).HasForeignKey(z => z.IdPuntiAddebito);
        }
    }
}
