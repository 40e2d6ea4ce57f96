/*
 * Configures how EF Core maps spesometrota with a single relationship: many rows to one spesometro
 * through IdSpesometro.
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

    public class spesometrota : IEntityTypeConfiguration<Libreria.Model.spesometrota>
    {
        /// <summary>
        /// Unlike the sibling spesometro configurations, this one links no clifor and sets no
        /// decimal precision. Any amount columns therefore follow EF defaults.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.spesometrota> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.spesometro>(z => z.spesometro)
                .WithMany(z => z.spesometrota)
                .HasForeignKey(z => z.IdSpesometro);
        }
    }
}
