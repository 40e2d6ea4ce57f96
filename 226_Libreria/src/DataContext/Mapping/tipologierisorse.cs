/*
 * Configures the resource type entity as a hub that points to one articoli row through IdServizi
 * and to one ctrhotel row through IdCtrHotel. Many dependent tables point back to it. Most of them
 * use IdTipologieRisorse, but tipologierisorsecaratteristiche uses IdTipologiaRisorsa and
 * preventiviimpegno uses IdTipologia. Six price-variation columns get precision 5 with scale 2.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class tipologierisorse : IEntityTypeConfiguration<Model.tipologierisorse>
    {
        public void Configure(EntityTypeBuilder<Model.tipologierisorse> modelBuilder)
        {
            // The foreign key IdServizi lives on the resource type, even though the navigation is
            // named articoli.
            modelBuilder
             .HasOne(z => z.articoli)
             .WithMany(z => z.tipologierisorse)
             .HasForeignKey(z => z.IdServizi);

            modelBuilder
                .HasOne(z => z.ctrhotel)
                .WithMany(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdCtrHotel);

            // anagrafica, risorse, ctrhoteltipologie, prenotazionitipologie, ctrhotelmodifiche,
            // ctrhotelprezzidata and ctrhotelstoricoprezzi all link through a column named
            // IdTipologieRisorse.
            modelBuilder.HasMany(z => z.anagrafica)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            // This link and the matching HasOne in tipologierisorsecaratteristiche describe the
            // same relationship from bridator two ends, so both must use IdTipologiaRisorsa.
            modelBuilder.HasMany(z => z.tipologierisorsecaratteristiche)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologiaRisorsa);

            modelBuilder.HasMany(z => z.risorse)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            modelBuilder.HasMany(z => z.ctrhoteltipologie)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            modelBuilder.HasMany(z => z.prenotazionitipologie)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            modelBuilder.HasMany(z => z.ctrhotelmodifiche)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            modelBuilder.HasMany(z => z.ctrhotelprezzidata)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            modelBuilder.HasMany(z => z.ctrhotelstoricoprezzi)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologieRisorse);

            // This dependent uses IdTipologia, not IdTipologieRisorse, so a rename here must match
            // the preventiviimpegno model.
            modelBuilder.HasMany(z => z.preventiviimpegno)
                .WithOne(z => z.tipologierisorse)
                .HasForeignKey(z => z.IdTipologia);

            // Each of these six columns holds values from -999.99 to 999.99, since precision 5
            // with scale 2 leaves three digits before the point.
            modelBuilder.Property(x => x.PercentualeVariazionePrezzo).HasPrecision(5, 2);
            modelBuilder.Property(x => x.VariazionePrezzoAdulto).HasPrecision(5, 2);
            modelBuilder.Property(x => x.VariazionePrezzoInfante).HasPrecision(5, 2);
            modelBuilder.Property(x => x.VariazionePrezzoBambino).HasPrecision(5, 2);
            modelBuilder.Property(x => x.VariazionePrezzoRagazzo).HasPrecision(5, 2);
            modelBuilder.Property(x => x.VariazionePrezzoUsoSingola).HasPrecision(5, 2);

        }

    }
}
