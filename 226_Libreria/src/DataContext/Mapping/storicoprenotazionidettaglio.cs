/*
 * Configures storicoprenotazionidettaglio as the owner of two collections,
 * storicoprenotazionicomponenti and storicoprenotazioniconti.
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
    /// The stay detail of a history booking, with its guests and accounts.
    /// </summary>
    public class storicoprenotazionidettaglio : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionidettaglio>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionidettaglio> modelBuilder)
        {
            // Neither WithOne names a navigation, so the child rows hold only a foreign key. The
            // componenti rows use IdStoricoPrenotazioniDettaglio, while the conti rows use
            // IdPrenotazioneDettaglio.
            modelBuilder.HasMany(z => z.storicoprenotazionicomponenti).WithOne().HasForeignKey(z => z.IdStoricoPrenotazioniDettaglio);
            modelBuilder.HasMany(z => z.storicoprenotazioniconti).WithOne().HasForeignKey(z => z.IdPrenotazioneDettaglio);
        }
    }
}
