/*
 * Links a booking detail to a resource type and a room-preparation note through three many-to-one
 * relations, with all foreign keys held on this entity.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;
using Libreria.Model;

namespace Libreria.DataContext.Mapping
{
    public class prenotazionitipologie : IEntityTypeConfiguration<Libreria.Model.prenotazionitipologie>
    {
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Libreria.Model.prenotazionitipologie> modelBuilder)
        {
            modelBuilder.HasOne(z => z.prenotazionidettaglio).WithMany(z => z.prenotazionitipologie).HasForeignKey(z => z.IdPrenotazioniDettaglio);
            modelBuilder.HasOne(z => z.tipologierisorse).WithMany(z => z.prenotazionitipologie).HasForeignKey(z => z.IdTipologieRisorse);
            // As in the resource line mapping, the note is reached through IdPreparazioneCamera,
            // so both entities point at rows of the same annotazioni entity.
            modelBuilder.HasOne(z => z.annotazioni).WithMany(z => z.prenotazionitipologie).HasForeignKey(z => z.IdPreparazioneCamera);
        }
    }
}
