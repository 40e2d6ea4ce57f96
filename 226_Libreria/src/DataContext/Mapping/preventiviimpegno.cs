/*
 * Maps a commitment line of a quote history entry, pointing at that entry and at a price list, a
 * resource type, an item and a resource.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class preventiviimpegno : IEntityTypeConfiguration<Libreria.Model.preventiviimpegno>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.preventiviimpegno> modelBuilder)
        {
            // preventivistorico declares this same relation from its own side on
            // IdPreventiviStorico.
            modelBuilder.HasOne(z => z.preventivistorico).WithMany(z => z.preventiviimpegno).HasForeignKey(z => z.IdPreventiviStorico);
            // IdListino targets ctrhotel and IdServizio targets articoli, so these key names do
            // not match their entities.
            modelBuilder.HasOne(z => z.ctrhotel).WithMany(z => z.preventiviimpegno).HasForeignKey(z => z.IdListino);
            modelBuilder.HasOne(z => z.tipologierisorse).WithMany(z => z.preventiviimpegno).HasForeignKey(z => z.IdTipologia);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.preventiviimpegno).HasForeignKey(z => z.IdServizio);
            modelBuilder.HasOne(z => z.risorse).WithMany(z => z.preventiviimpegno).HasForeignKey(z => z.IdRisorsa);
            // Precision 7 with scale 2 lets Valore reach 99999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
        }
    }
}
