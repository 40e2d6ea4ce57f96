/*
 * Configures the stampanti entity as the principal of a one-to-many relationship to
 * stampantiruoli, keyed on IdStampante.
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

    public class stampanti : IEntityTypeConfiguration<Libreria.Model.stampanti>
    {
        /// <summary>
        /// The stampantiruoli configuration declares the same relationship from the dependent side,
        /// with the same navigations and key. Any change here must stay consistent with it.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.stampanti> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasMany<Libreria.Model.stampantiruoli>(z => z.stampantiruoli)
                .WithOne(z => z.stampanti)
                .HasForeignKey(z => z.IdStampante);
        }
    }
}
