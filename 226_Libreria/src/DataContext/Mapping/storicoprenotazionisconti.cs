/*
 * Gives the Valore column decimal precision (7, 2).
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping;
public class storicoprenotazionisconti : IEntityTypeConfiguration<Libreria.Model.storicoprenotazionisconti>
{
    public void Configure(EntityTypeBuilder<Libreria.Model.storicoprenotazionisconti> modelBuilder)
    {
        // Seven digits with two decimals allow up to 99999.99, one digit fewer than Valore in
        // storicoprenotazionipenali.
        modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
    }
}
