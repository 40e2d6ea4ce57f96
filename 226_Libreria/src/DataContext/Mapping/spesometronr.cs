/*
 * Configures how EF Core maps spesometronr rows. Each row is linked many-to-one to a spesometro
 * through IdSpesometro and to a clifor through IdClifor. Importo and Imposta are fixed as
 * whole-number decimals, and the settings apply when the model is built with this configuration.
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
    /// Fluent configuration for spesometronr rows, linking each row to bridator spesometro and to one
    /// clifor.
    /// </summary>
    public class spesometronr : IEntityTypeConfiguration<Libreria.Model.spesometronr>
    {
        /// <summary>
        /// The inverse collections spesometro.spesometronr and clifor.spesometronr are named. Each
        /// navigation pair therefore maps to one relationship on its stated foreign key.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.spesometronr> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.spesometro>(z => z.spesometro)
                .WithMany(z => z.spesometronr)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder
                .HasOne<Libreria.Model.clifor>(z => z.clifor)
                .WithMany(z => z.spesometronr)
                .HasForeignKey(z => z.IdClifor);

			// Precision 11 with scale 0 accepts up to 11 integer digits. Amounts keep no
			// fractional part in these columns.
			modelBuilder.Property(x => x.Importo).HasPrecision(11, 0);
			modelBuilder.Property(x => x.Imposta).HasPrecision(11, 0);
        }
    }
}
