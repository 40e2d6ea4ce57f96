/*
 * Registers storicoprenotazioniattivita with EF Core without any explicit setting.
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

    public class storicoprenotazioniattivita : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioniattivita>
    {
        /// <summary>
        /// The empty body leaves keys, columns and relationships for this entity entirely to EF
        /// conventions.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioniattivita> modelBuilder)
        {
        }
    }
}
