/*
 * Configures annotazioni as the principal of many one-to-many relationships, one for each
 * dependent table and column, all declared from this side with HasMany and WithOne. It also sets
 * the size of its Valore decimal. Dependents such as risorse, addebitiannotazioni and
 * articoliannotazioni use IdAnnotazioni, while the reservation tables use IdPreparazioneCamera.
 * Both rapportopiani and housekeeping point here through several columns. The
 * annotazionipreparazionecamere mapping also configures its link from its own side.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// A note row is referenced by many tables; each relationship names bridator own foreign key, and
    /// several reach here through IdPreparazioneCamera instead of IdAnnotazioni.
    /// </summary>
    public class annotazioni : IEntityTypeConfiguration<Libreria.Model.annotazioni>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.annotazioni> modelBuilder)
        {
            // Each block names the dependent collection on this side, the reference back to this
            // entity, and the dependent column that holds this row's key. EF Core matches that
            // column to the primary key of annotazioni.
            modelBuilder
                .HasMany<Libreria.Model.risorse>(z => z.risorse)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdAnnotazioni);

            modelBuilder
                .HasMany<Libreria.Model.movimentimagazzinoarticoli>(z => z.movimentimagazzinoarticoli)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdAnnotazioni);

            // The three reservation tables (prenotazioni, prenotazionitipologie and
            // prenotazionirisorse) store the key of this entity in IdPreparazioneCamera rather
            // than IdAnnotazioni, yet their navigation back is still the plain annotazioni.
            modelBuilder
                .HasMany<Libreria.Model.prenotazioni>(z => z.prenotazioni)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdPreparazioneCamera);

            modelBuilder
                .HasMany<Libreria.Model.prenotazionitipologie>(z => z.prenotazionitipologie)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdPreparazioneCamera);

            modelBuilder
                .HasMany<Libreria.Model.prenotazionirisorse>(z => z.prenotazionirisorse)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdPreparazioneCamera);

            // rapportopiani references notes through three different columns, so each needs bridator
            // own navigation pair on both sides; reusing one would merge them into a single
            // relationship.
            modelBuilder
                .HasMany<Libreria.Model.rapportopiani>(z => z.rapportopiani_IdPreparazioneCamera)
                .WithOne(z => z.annotazioni_IdPreparazioneCamera)
                .HasForeignKey(z => z.IdPreparazioneCamera);

            // This is the second of three rapportopiani links, so a single rapportopiani row can
            // point to different notes through IdPreparazioneCamera, IdPreparazionePrecedente and
            // IdPreparazioneMovimentazione.
            modelBuilder
                .HasMany<Libreria.Model.rapportopiani>(z => z.rapportopiani_IdPreparazionePrecedente)
                .WithOne(z => z.annotazioni_IdPreparazionePrecedente)
                .HasForeignKey(z => z.IdPreparazionePrecedente);

            modelBuilder
                .HasMany<Libreria.Model.rapportopiani>(z => z.rapportopiani_IdPreparazioneMovimentazione)
                .WithOne(z => z.annotazioni_IdPreparazioneMovimentazione)
                .HasForeignKey(z => z.IdPreparazioneMovimentazione);

            modelBuilder
                .HasMany<Libreria.Model.addebitiannotazioni>(z => z.addebitiannotazioni)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdAnnotazioni);

            // housekeeping likewise has two links here, through IdPreparazionePrecedente and
            // IdMovimentazione. Each uses suffixed navigation names on both ends, so EF Core keeps
            // them as separate relationships.
            modelBuilder
                .HasMany<Libreria.Model.housekeeping>(z => z.housekeeping_IdPreparazionePrecedente)
                .WithOne(z => z.annotazioni_IdPreparazionePrecedente)
                .HasForeignKey(z => z.IdPreparazionePrecedente);

            modelBuilder
                .HasMany<Libreria.Model.housekeeping>(z => z.housekeeping_IdMovimentazione)
                .WithOne(z => z.annotazioni_IdMovimentazione)
                .HasForeignKey(z => z.IdMovimentazione);

            // The annotazionipreparazionecamere mapping declares this same relationship from the
            // dependent side with IdAnnotazioni, so the two must agree.
            modelBuilder
                .HasMany<Libreria.Model.annotazionipreparazionecamere>(z => z.annotazionipreparazionecamere)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdAnnotazioni);

            modelBuilder
                .HasMany<Libreria.Model.articoliannotazioni>(z => z.articoliannotazioni)
                .WithOne(z => z.annotazioni)
                .HasForeignKey(z => z.IdAnnotazioni);

            // Precision 6, scale 2 gives Valore a range up to 9999.99.
            modelBuilder
                .Property(x => x.Valore)
                .HasPrecision(6, 2);

        }
    }
}
