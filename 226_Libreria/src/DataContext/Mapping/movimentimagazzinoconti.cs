/*
 * Configures with EF Core the accounting entry of a stock movement: three many-to-one links and
 * the precision of its two amounts, all set in one Configure call.
 */
using System.Xml.Serialization;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

#region LINQ
namespace Libreria.DataContext.Mapping
    {
    /// <summary>
    /// Maps an accounting entry of a stock movement to bridator header, ledger account and VAT code.
    /// </summary>
    public class movimentimagazzinoconti : IEntityTypeConfiguration<Model.movimentimagazzinoconti>
        {
        public void Configure(EntityTypeBuilder<Model.movimentimagazzinoconti> modelBuilder)
            {
            // The header key is the plural IdMovimentiMagazzino, unlike the singular
            // IdMovimentoMagazzino of the line mapping.
            modelBuilder.HasOne(z => z.movimentimagazzino).WithMany(z => z.movimentimagazzinoconti).HasForeignKey(z => z.IdMovimentiMagazzino);
            modelBuilder.HasOne(z => z.schedecontabili).WithMany(z => z.movimentimagazzinoconti).HasForeignKey(z => z.IdSottoconto);
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.movimentimagazzinoconti).HasForeignKey(z => z.CodiceIva);
            modelBuilder.Property(x => x.Importo).HasPrecision(10, 2);
            // (7, 2) caps Sconto at 99999.99, while Importo at (10, 2) reaches 99999999.99.
            modelBuilder.Property(x => x.Sconto).HasPrecision(7, 2);
            }
        }
    }
#endregion
