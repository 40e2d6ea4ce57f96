/*
 * Configures only the decimal precision of TassaSoggiornoEffettuata for
 * storicoprenotazionicomponenti.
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

    public class storicoprenotazionicomponenti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionicomponenti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionicomponenti> modelBuilder)
        {
			// Precision 5 with scale 2 limits the value to 999.99, with two decimal places.
			modelBuilder.Property(x => x.TassaSoggiornoEffettuata).HasPrecision(5, 2);
        }
    }
}
