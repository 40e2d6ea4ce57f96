/*
 * Configures only the decimal precision of Quantita and Valore for storicoprenotazioniaddebiti.
 * Everything else follows EF conventions.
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

    public class storicoprenotazioniaddebiti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioniaddebiti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioniaddebiti> modelBuilder)
        {
			// Quantita with precision 6 and scale 2 tops out at 9999.99. Valore with precision 7
			// and scale 2 tops out at 99999.99.
			modelBuilder.Property(x => x.Quantita).HasPrecision(6, 2);
			modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
        }
    }
}
