/*
 * Maps an item waiting to be invoiced, linked to an agenda entry, an internal customer and an
 * article.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class dafatturare : IEntityTypeConfiguration<Model.dafatturare>
    {
        public void Configure(EntityTypeBuilder<Model.dafatturare> modelBuilder)
        {
            
            modelBuilder.HasOne(z => z.agenda)
               .WithMany(z => z.dafatturare)
               .HasForeignKey(z => z.IdAgenda);

            modelBuilder.HasOne(z => z.clientiinterno)
               .WithMany(z => z.dafatturare)
               .HasForeignKey(z => z.IdClientiInterno);

            modelBuilder.HasOne(z => z.articoli)
               .WithMany(z => z.dafatturare)
               .HasForeignKey(z => z.IdArticolo);

            // Quantity uses the same (7,2) size as the value, so fractional quantities such as 2.5
            // keep two decimals and both top out at 99999.99.
            modelBuilder.Property(x => x.Quantita).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);

        }
    }
    
}
