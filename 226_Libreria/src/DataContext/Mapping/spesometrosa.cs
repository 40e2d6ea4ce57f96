/*
 * Configures how EF Core maps spesometrosa rows. Each row is linked many-to-one to a spesometro
 * through IdSpesometro and to a clifor through IdClifor. Only ImportoComplessivo gets an explicit
 * precision.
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
    /// Fluent configuration for spesometrosa rows, linking each row to bridator spesometro and to one
    /// clifor.
    /// </summary>
    public class spesometrosa : IEntityTypeConfiguration<Libreria.Model.spesometrosa>
    {
        /// <summary>
        /// The inverse collections spesometro.spesometrosa and clifor.spesometrosa are named. Each
        /// navigation pair is therefore one relationship keyed by IdSpesometro or IdClifor.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.spesometrosa> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.spesometro>(z => z.spesometro)
                .WithMany(z => z.spesometrosa)
                .HasForeignKey(z => z.IdSpesometro);

            modelBuilder
                .HasOne<Libreria.Model.clifor>(z => z.clifor)
                .WithMany(z => z.spesometrosa)
                .HasForeignKey(z => z.IdClifor);

			// Precision 11 with scale 0 makes this an integer column of at most 11 digits, with a
			// maximum of 99,999,999,999. It is the only amount this entity configures.
			modelBuilder.Property(x => x.ImportoComplessivo).HasPrecision(11, 0);
        }
    }
}
