/*
 * Maps the stored price history of a hotel contract, tying each row to a contract, a resource type
 * and an article. Its value column is sized decimal(6,2), so it holds at most 9999.99.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class ctrhotelstoricoprezzi : IEntityTypeConfiguration<Model.ctrhotelstoricoprezzi>
    {
        public void Configure(EntityTypeBuilder<Model.ctrhotelstoricoprezzi> modelBuilder)
        {
            modelBuilder.HasOne(z => z.ctrhotel)
               .WithMany(z => z.ctrhotelstoricoprezzi)
               .HasForeignKey(z => z.IdCtrhotel);

            modelBuilder.HasOne(z => z.tipologierisorse)
               .WithMany(z => z.ctrhotelstoricoprezzi)
               .HasForeignKey(z => z.IdTipologieRisorse);

            // The article link uses IdArrangiamento as its key, not a property named after
            // articoli.
            modelBuilder.HasOne(z => z.articoli)
               .WithMany(z => z.ctrhotelstoricoprezzi)
               .HasForeignKey(z => z.IdArrangiamento);

            modelBuilder.Property(x=>x.Valore).HasPrecision(6, 2);

        }
    }
}
