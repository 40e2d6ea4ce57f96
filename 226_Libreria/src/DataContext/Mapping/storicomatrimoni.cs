/*
 * Configures storicomatrimoni with a single relationship: many rows to one matrimonieventi through
 * IdEvento, with storicomatrimoni as the inverse collection.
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

    public class storicomatrimoni : IEntityTypeConfiguration<Libreria.Model.storicomatrimoni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicomatrimoni> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.matrimonieventi>(z => z.matrimonieventi)
                .WithMany(z => z.storicomatrimoni)
                .HasForeignKey(z => z.IdEvento);
        }
    }
}
