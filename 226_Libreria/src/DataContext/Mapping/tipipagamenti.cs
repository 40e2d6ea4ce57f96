/*
 * Configures how EF Core maps payment types. Codice is the key, and each payment type points to
 * one codiciiva row. Rows of clifor, clientiinterno, movimentimagazzino and primanota point back
 * to it. Decimal precision is fixed for the twelve PercentualeScadenza columns and the two expense
 * columns.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tipipagamenti : IEntityTypeConfiguration<Model.tipipagamenti>
    {
        public void Configure(EntityTypeBuilder<Model.tipipagamenti> modelBuilder)
        {
            // Codice is set as the key explicitly, and every foreign key configured below refers
            // to it.
            modelBuilder.HasKey(z => z.Codice);

            // Here the foreign key sits on the payment type itself: CodiceIvaIncasso holds the
            // codiciiva row it uses.
            modelBuilder
            .HasOne(z => z.codiciiva)
            .WithMany(z => z.tipipagamenti)
            .HasForeignKey(z => z.CodiceIvaIncasso);

            // The dependent column is CondizionePagamento here and for clientiinterno, but
            // CodicePagamento for movimentimagazzino and primanota.
            modelBuilder
                .HasMany(z => z.clifor)
                .WithOne(z => z.tipipagamenti)
                .HasForeignKey(z => z.CondizionePagamento);

            modelBuilder
                .HasMany(z => z.clientiinterno)
                .WithOne(z => z.tipipagamenti)
                .HasForeignKey(z => z.CondizionePagamento);

            modelBuilder
                .HasMany(z => z.movimentimagazzino)
                .WithOne(z => z.tipipagamenti)
                .HasForeignKey(z => z.CodicePagamento);

            modelBuilder
                .HasMany(z => z.primanota)
                .WithOne(z => z.tipipagamenti)
                .HasForeignKey(z => z.CodicePagamento);

            // Precision 4 with scale 2 leaves two digits before the point, so the largest storable
            // percentage is 99.99.
            modelBuilder.Property(x => x.PercentualeScadenza01).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza02).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza03).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza04).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza05).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza06).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza07).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza08).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza09).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza10).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza11).HasPrecision(4, 2);
            modelBuilder.Property(x => x.PercentualeScadenza12).HasPrecision(4, 2);
            // Precision 5 with scale 2 allows amounts up to 999.99.
            modelBuilder.Property(x => x.SpeseFisse).HasPrecision(5, 2);
            modelBuilder.Property(x => x.SpeseIncasso).HasPrecision(5, 2);

        }

    }
}
