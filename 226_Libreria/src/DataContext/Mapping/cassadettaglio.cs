/*
 * Configures the EF Core mapping of cassadettaglio lines. Each line can refer to two cassa rows,
 * one through IdCassa and one through IdCassaDifferita, and also to articoli, reparti,
 * cassaacconti and codiciiva rows. Each line owns datiferighimovimenti rows keyed by
 * IdCassaDettaglio, and four decimal columns get a fixed precision.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
namespace Libreria.DataContext.Mapping
{
    public class cassadettaglio : IEntityTypeConfiguration<Libreria.Model.cassadettaglio>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.cassadettaglio> modelBuilder)
        {
            modelBuilder.HasOne(z => z.cassa).WithMany(z => z.cassadettaglio).HasForeignKey(z => z.IdCassa);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.cassadettaglio).HasForeignKey(z => z.IdServizi);
            modelBuilder.HasOne(z => z.reparti).WithMany(z => z.cassadettaglio).HasForeignKey(z => z.IdReparto);
            modelBuilder.HasOne(z => z.cassaacconti).WithMany(z => z.cassadettaglio).HasForeignKey(z => z.IdCassaAcconti);
            // The key property is named CodiceIva and, since no HasPrincipalKey is given, it
            // refers to the primary key of codiciiva.
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.cassadettaglio).HasForeignKey(z => z.CodiceIva);
            modelBuilder.HasOne(z => z.cassa_IdCassaDifferita).WithMany(z => z.cassadettaglio_IdCassaDifferita).HasForeignKey(z => z.IdCassaDifferita);
            modelBuilder.HasMany(z => z.datiferighimovimenti).WithOne(z => z.cassadettaglio).HasForeignKey(z => z.IdCassaDettaglio);
            // Quantita allows up to 9999.99, so fractional quantities fit, while the three amounts
            // below allow up to 999999.99.
            modelBuilder.Property(x => x.Quantita).HasPrecision(6, 2);
            modelBuilder.Property(x => x.ValoreUnitario).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImportoOmaggio).HasPrecision(8, 2);
        }
    }
}
