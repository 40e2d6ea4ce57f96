/*
 * Maps valoripaga for Entity Framework Core: each pay value sits where four parents meet, and each
 * parent's valoripaga collection lists the values that reference it.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class valoripaga : IEntityTypeConfiguration<Libreria.Model.valoripaga>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.valoripaga> modelBuilder)
        {
            // A pay value is tied to an element, level, work relation variant and contract, each
            // through bridator own key.
            modelBuilder.HasOne(z => z.elementiretributivi)
               .WithMany(z => z.valoripaga)
               .HasForeignKey(z => z.IdElemento);
            modelBuilder.HasOne(z => z.livelli)
              .WithMany(z => z.valoripaga)
              .HasForeignKey(z => z.IdLivello);
            // The key is named IdRapporto but points at rapportilavorovarianti rows.
            modelBuilder.HasOne(z => z.rapportilavorovarianti)
              .WithMany(z => z.valoripaga)
              .HasForeignKey(z => z.IdRapporto);
            modelBuilder.HasOne(z => z.contratti)
              .WithMany(z => z.valoripaga)
              .HasForeignKey(z => z.IdContratto);

            // Seven digits with two decimals cap Valore at 99999.99.
            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
        }
    }
}
