/*
 * Configures with EF Core a component-list row: one link to its stock movement line, two links to
 * items, and the precision of its quantity.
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
    /// Maps a component-list row to bridator stock movement line, bridator item and an optional substitute
    /// item.
    /// </summary>
    public class movimentimagazzinodistinta : IEntityTypeConfiguration<Model.movimentimagazzinodistinta>
        {
        public void Configure(EntityTypeBuilder<Model.movimentimagazzinodistinta> modelBuilder)
            {
            // The movimentimagazzinoarticoli mapping declares this same link from the principal
            // side, and both must name the same navigations and foreign key.
            modelBuilder.HasOne(z => z.movimentimagazzinoarticoli).WithMany(z => z.movimentimagazzinodistinta).HasForeignKey(z => z.IdMovimentiMagazzinoArticoli);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.movimentimagazzinodistinta).HasForeignKey(z => z.IdArticolo);
            // This second item link has its own inverse collection, so EF Core keeps it apart from
            // the IdArticolo link.
            modelBuilder.HasOne(z => z.articoli_IdArticoloSostitutivo).WithMany(z => z.movimentimagazzinodistinta_IdArticoloSostitutivo).HasForeignKey(z => z.IdArticoloSostitutivo);
            // (9, 5) leaves four integer digits, so the quantity tops out at 9999.99999.
            modelBuilder.Property(x => x.Quantita).HasPrecision(9, 5);
            }
        }
    }
#endregion
