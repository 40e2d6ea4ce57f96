/*
 * Maps a discount or surcharge applied to a booking detail. Each row belongs to one booking detail
 * and one discount or surcharge definition, and stores a decimal amount.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionisconti : IEntityTypeConfiguration<Libreria.Model.prenotazionisconti>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.prenotazionisconti> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prenotazionidettaglio).WithMany(z => z.prenotazionisconti).HasForeignKey(z => z.IdPrenotazioniDettaglio);
            modelBuilder.HasOne(z => z.scontisupplementi).WithMany(z => z.prenotazionisconti).HasForeignKey(z => z.IdScontiSupplementi);
            // Precision 7 with scale 2 caps Valore at 99999.99, with two decimal places.
            modelBuilder.Property(x => x.Valore).HasPrecision(7, 2);
        }
    }
}
