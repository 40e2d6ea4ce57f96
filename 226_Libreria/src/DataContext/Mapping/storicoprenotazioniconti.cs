/*
 * Configures storicoprenotazioniconti as the owner of a storicoprenotazionicontireparti
 * collection, keyed on IdStoricoPrenotazioniConti.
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
    /// An account of a history booking, with its departments.
    /// </summary>
    public class storicoprenotazioniconti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioniconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioniconti> modelBuilder)
        {
            // WithOne() takes no navigation, so a storicoprenotazionicontireparti row has no
            // reference back. The IdStoricoPrenotazioniConti column alone links it.
            modelBuilder.HasMany(z => z.storicoprenotazionicontireparti).WithOne().HasForeignKey(z => z.IdStoricoPrenotazioniConti);
        }
    }
}
