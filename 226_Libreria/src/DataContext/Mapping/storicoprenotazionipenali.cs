/*
 * Fixes the decimal precision of the one Valore column on this entity.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazionipenali : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionipenali>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionipenali> modelBuilder)
    {
        // Eight digits with two decimals, so the largest value is 999999.99.
        modelBuilder.Property(x => x.Valore).HasPrecision(8, 2);
    }
}
