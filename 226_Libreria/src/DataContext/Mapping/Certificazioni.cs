/*
 * Tells EF Core how the certificazioni entity maps to the database. Five one-to-many links make
 * this entity point at aziende, clifor, two codiciiva rows and primanota, and twenty decimal
 * columns get a fixed precision and scale. Configure only declares model metadata; it reads and
 * writes no rows.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class certificazioni : IEntityTypeConfiguration<Libreria.Model.certificazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.certificazioni> modelBuilder)
        {
            // Each HasOne/WithMany/HasForeignKey chain makes the named property on this entity the
            // foreign key of a one-to-many link. Nothing here calls IsRequired, so whether a link
            // is optional follows from whether its key property is nullable.
            modelBuilder
                .HasOne(z => z.aziende)
                .WithMany(z => z.certificazioni)
                .HasForeignKey(z => z.IdAzienda);

            modelBuilder
                .HasOne(z => z.clifor)
                .WithMany(z => z.certificazioni)
                .HasForeignKey(z => z.IdClifor);

            // CodiceIva is the foreign key here even though it lacks the Id prefix of the other
            // keys; EF Core matches it against the key of codiciiva.
            modelBuilder
                .HasOne(z => z.codiciiva)
                .WithMany(z => z.certificazioni)
                .HasForeignKey(z => z.CodiceIva);

            // A second relationship to the same VAT code table needs bridator own navigation pair on
            // both sides, or EF Core cannot tell the two foreign keys apart.
            modelBuilder
                .HasOne(z => z.codiciiva_CodiceIvaSpeseAnticipate)
                .WithMany(z => z.certificazioni_CodiceIvaSpeseAnticipate)
                .HasForeignKey(z => z.CodiceIvaSpeseAnticipate);

            modelBuilder
                .HasOne(z => z.primanota)
                .WithMany(z => z.certificazioni)
                .HasForeignKey(z => z.IdPrimaNota);

			// HasPrecision(p, s) sets p total digits with s after the point, so (8, 2) leaves six
			// integer digits, up to 999999.99.
			modelBuilder
				.Property(x => x.Onorario)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.AltreSpese)
				.HasPrecision(8, 2);

			// (5, 2) leaves three integer digits, so this column holds at most 999.99, a far
			// smaller range than the (8, 2) amount columns.
			modelBuilder
				.Property(x => x.BaseImponibile)
				.HasPrecision(5, 2);

			// The percentage columns use (4, 2), which caps them at 99.99, so a rate of 100.00
			// does not fit.
			modelBuilder
				.Property(x => x.PercentualeRitenutaAcconto)
				.HasPrecision(4, 2);

			modelBuilder
				.Property(x => x.NonSoggettoRitenuta)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.PercentualeContributoCassa)
				.HasPrecision(4, 2);

			modelBuilder
				.Property(x => x.RegimeConvenzionale)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.SpeseAnticipate)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.PercentualeEnasarco)
				.HasPrecision(4, 2);

			modelBuilder
				.Property(x => x.Rimborsi)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.ImportoVersato)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.ImportoSospeso)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.Interessi)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.BaseImponibileEnasarco)
				.HasPrecision(5, 2);

			// (6, 2) gives four integer digits, up to 9999.99.
			modelBuilder
				.Property(x => x.Enasarco)
				.HasPrecision(6, 2);

			modelBuilder
				.Property(x => x.BaseImponibileCassa)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.ContributoENPAMMensile)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.ContributoENPAMConguaglio)
				.HasPrecision(8, 2);

			modelBuilder
				.Property(x => x.PercentualeContributoCassa02)
				.HasPrecision(4, 2);

			modelBuilder
				.Property(x => x.BaseImponibileCassa02)
				.HasPrecision(8, 2);
		}
    }
}
