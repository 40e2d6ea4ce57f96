/*
 * Ties each agentiprovvigioni row to agenti, clifor, listinovendita, articoli,
 * categoriaprovvigioni and produttori, each through its own foreign key. It also fixes the
 * precision of the five Scaglione and five Aliquota decimal columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class agentiprovvigioni : IEntityTypeConfiguration<Libreria.Model.agentiprovvigioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.agentiprovvigioni> modelBuilder)
        {
            // The agenti mapping also sets up this relationship from its side, so any change to
            // this key or these navigations must be made in both places together.
            modelBuilder.HasOne(z => z.agenti).WithMany(z => z.agentiprovvigioni).HasForeignKey(z => z.IdAgente);
            modelBuilder.HasOne(z => z.clifor).WithMany(z => z.agentiprovvigioni).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasOne(z => z.listinovendita).WithMany(z => z.agentiprovvigioni).HasForeignKey(z => z.IdListinoVendita);
            modelBuilder.HasOne(z => z.articoli).WithMany(z => z.agentiprovvigioni).HasForeignKey(z => z.IdArticoli);
            modelBuilder.HasOne(z => z.categoriaprovvigioni).WithMany(z => z.agentiprovvigioni).HasForeignKey(z => z.IdCategoriaProvvigioni);
            modelBuilder.HasOne(z => z.produttori).WithMany(z => z.agentiprovvigioni).HasForeignKey(z => z.IdProduttore);
            // decimal(11,2) leaves nine integer digits, so each Scaglione holds up to
            // 999,999,999.99.
            modelBuilder.Property(x => x.Scaglione01).HasPrecision(11, 2);
            modelBuilder.Property(x => x.Scaglione02).HasPrecision(11, 2);
            modelBuilder.Property(x => x.Scaglione03).HasPrecision(11, 2);
            modelBuilder.Property(x => x.Scaglione04).HasPrecision(11, 2);
            modelBuilder.Property(x => x.Scaglione05).HasPrecision(11, 2);
            // decimal(7,2) caps each Aliquota at 99,999.99 with two decimal places.
            modelBuilder.Property(x => x.Aliquota01).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Aliquota02).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Aliquota03).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Aliquota04).HasPrecision(7, 2);
            modelBuilder.Property(x => x.Aliquota05).HasPrecision(7, 2);
        }
    }
}
