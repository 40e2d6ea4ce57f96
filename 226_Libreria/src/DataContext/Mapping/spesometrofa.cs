/*
 * Configures how EF Core maps the spesometrofa entity. It declares two many-to-one relationships,
 * one to spesometro through IdSpesometro and one to clifor through IdClifor, and it fixes the
 * column precision of the Attive and Passive amounts. The settings take effect when the model is
 * built with this configuration applied.
 */
using Microsoft.EntityFrameworkCore;
using System.Diagnostics.CodeAnalysis;
using Microsoft.EntityFrameworkCore.Internal;
using Microsoft.EntityFrameworkCore.ChangeTracking;

namespace Libreria.DataContext.Mapping
{
	using Microsoft.EntityFrameworkCore;
	using Microsoft.EntityFrameworkCore.Metadata.Builders;
	using Libreria.Model;

    /// <summary>
    /// Fluent configuration for the spesometrofa rows: each row belongs to one spesometro and one
    /// clifor, and bridator ten totals are whole-number decimals.
    /// </summary>
    public class spesometrofa : IEntityTypeConfiguration<Libreria.Model.spesometrofa>
    {
        /// <summary>
        /// Each HasOne is paired with a WithMany that names the inverse collection. Because of
        /// that, spesometro.spesometrofa and clifor.spesometrofa are the two ends of these
        /// relationships, not separate relationships.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.spesometrofa> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.spesometro>(z => z.spesometro)
                .WithMany(z => z.spesometrofa)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder
                .HasOne<Libreria.Model.clifor>(z => z.clifor)
                .WithMany(z => z.spesometrofa)
                .HasForeignKey(z => z.IdClifor);

			// Precision 11 with scale 0 gives integer-only columns of up to 11 digits, so the
			// largest magnitude is 99,999,999,999 and nothing after the decimal point is kept. The
			// same setting repeats for every amount in both groups.
			modelBuilder.Property(x => x.AttiveTotaleOperazioni).HasPrecision(11, 0);
			modelBuilder.Property(x => x.AttiveTotaleImposta).HasPrecision(11, 0);
			modelBuilder.Property(x => x.AttiveOperazioniIvaNonEsposta).HasPrecision(11, 0);
			modelBuilder.Property(x => x.AttiveNoteVariazioneDebito).HasPrecision(11, 0);
			modelBuilder.Property(x => x.AttiveImpostaNoteVariazioneDebito).HasPrecision(11, 0);
			modelBuilder.Property(x => x.PassiveTotaleOperazioni).HasPrecision(11, 0);
			modelBuilder.Property(x => x.PassiveTotaleImposta).HasPrecision(11, 0);
			modelBuilder.Property(x => x.PassiveOperazioniIvaNonEsposta).HasPrecision(11, 0);
			modelBuilder.Property(x => x.PassiveNoteVariazioneCredito).HasPrecision(11, 0);
			modelBuilder.Property(x => x.PassiveImpostaNoteVariazioneCredito).HasPrecision(11, 0);
        }
    }
}
