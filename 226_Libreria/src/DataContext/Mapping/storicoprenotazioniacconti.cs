/*
 * Configures only the decimal precision of Importo for storicoprenotazioniacconti. Relationships
 * and everything else follow EF conventions.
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

    public class storicoprenotazioniacconti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioniacconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioniacconti> modelBuilder)
        {
			// Precision 9 with scale 2 allows up to 9999999.99. Values keep two decimal places.
			modelBuilder.Property(x => x.Importo).HasPrecision(9, 2);
        }
    }
}
