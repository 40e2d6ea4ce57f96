/*
 * Configures how EF Core maps storicoprenotazioni. Each row is linked many-to-one to prenotazioni
 * through IdPrentotazione and owns a collection of storicoprenotazionidettaglio rows. Four money
 * or rate fields get fixed decimal precision.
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

    public class storicoprenotazioni : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioni> modelBuilder)
        {
			// Relationships
            modelBuilder
                .HasOne<Libreria.Model.prenotazioni>(z => z.prenotazioni)
                .WithMany(z => z.storicoprenotazioni)
                .HasForeignKey(z => z.IdPrentotazione);
            // WithOne() is called with no argument, so the detail entity has no navigation back to
            // this one. Detail rows are tied to their parent only through IdStoricoPrenotazione.
            modelBuilder.HasMany(z => z.storicoprenotazionidettaglio).WithOne().HasForeignKey(z => z.IdStoricoPrenotazione);

			// Precision 4 with scale 2 caps the value at 99.99. The three following settings cap
			// ScontoForfetario and AccontoTrattenutoAgenzia at 99999.99 and ImportoBonusVacanza at
			// 999.99.
			modelBuilder.Property(x => x.Commissione).HasPrecision(4, 2);
			modelBuilder.Property(x => x.ScontoForfetario).HasPrecision(7, 2);
			modelBuilder.Property(x => x.AccontoTrattenutoAgenzia).HasPrecision(7, 2);
			modelBuilder.Property(x => x.ImportoBonusVacanza).HasPrecision(5, 2);
        }
    }
}
