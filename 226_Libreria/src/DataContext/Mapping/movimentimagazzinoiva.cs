/*
 * Configures with EF Core the movimentimagazzinoiva entity: links to the movement header and to
 * the VAT code, and (10, 2) precision for its four amounts.
 */
using System.Xml.Serialization;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

#region LINQ
namespace Libreria.DataContext.Mapping
    {
    public class movimentimagazzinoiva : IEntityTypeConfiguration<Model.movimentimagazzinoiva>
        {
        public void Configure(EntityTypeBuilder<Model.movimentimagazzinoiva> modelBuilder)
            {
            // Like the accounting-entry mapping, this uses the plural IdMovimentiMagazzino key.
            modelBuilder.HasOne(z => z.movimentimagazzino).WithMany(z => z.movimentimagazzinoiva).HasForeignKey(z => z.IdMovimentiMagazzino);
            modelBuilder.HasOne(z => z.codiciiva).WithMany(z => z.movimentimagazzinoiva).HasForeignKey(z => z.CodiceIva);
            // Each of the four amounts reaches at most 99999999.99, with two decimals.
            modelBuilder.Property(x => x.Imponibile).HasPrecision(10, 2);
            modelBuilder.Property(x => x.Imposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.SoloImposta).HasPrecision(10, 2);
            modelBuilder.Property(x => x.SpeseAccessorie).HasPrecision(10, 2);
            }
        }
    }
#endregion
