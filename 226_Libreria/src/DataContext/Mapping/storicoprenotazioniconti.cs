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
    /// No settings are made here, so the mapping follows EF Core conventions.
    /// </summary>
    public class storicoprenotazioniconti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazioniconti>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazioniconti> modelBuilder)
        {
        }
    }
}
