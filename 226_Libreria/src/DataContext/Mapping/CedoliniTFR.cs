/*
 * Configures how Entity Framework Core maps cedolinitfr rows. Each row belongs to one cedolini
 * payslip through IdCedolini, and the payslip reaches its rows through its cedolinitfr collection.
 * The remaining calls give every listed amount the same fixed decimal shape, so the schema
 * generated from this model stores them as exact decimals with two fractional digits rather than
 * as floating point.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class cedolinitfr : IEntityTypeConfiguration<Libreria.Model.cedolinitfr>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.cedolinitfr> modelBuilder)
        {
            // Naming both navigation ends ties cedolini.cedolinitfr and this reference to the
            // single foreign key IdCedolini.
            modelBuilder.HasOne(z => z.cedolini)
                    .WithMany(z => z.cedolinitfr)
                    .HasForeignKey(z => z.IdCedolini);

            // Precision 8 with scale 2 leaves six digits before the point, so the widest value is
            // 999999.99 and 1000000.00 does not fit the column.
            modelBuilder.Property(x => x.TfrErogato).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Anticipazioni).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Acconti).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AltreIndennita).HasPrecision(8, 2);
            modelBuilder.Property(x => x.IncentivoEsodo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Accantonamento2000).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AnticipiAnnoCorrente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.FondiAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.FondiAnnoCorrente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RivalutazioneAnnoLorda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImpostaSostitutiva).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RivalutazioneAnnoNetta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RivalutazioneTotaleNetta).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoAnnoCorrente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoAnnoAzienda).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Abbattimento).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ImponibileTotale).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Imponibile2000).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Imponibile2001).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RedditoRiferimento).HasPrecision(8, 2);
            modelBuilder.Property(x => x.ContributoIvsFondo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AccantonamentoNettoFondo).HasPrecision(8, 2);
            modelBuilder.Property(x => x.DetrazioneStagionali).HasPrecision(8, 2);
            modelBuilder.Property(x => x.Detrazione).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteAnticipiAnnoPrecedente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.RitenuteAnticipiAnnoCorrente).HasPrecision(8, 2);
            modelBuilder.Property(x => x.AnticipiAnnoPrecedente).HasPrecision(8, 2);
            // Changing any precision here changes the model, so the database schema has to be
            // updated to match before the new shape takes effect.
            modelBuilder.Property(x => x.Maturato2001).HasPrecision(8, 2);
        }
    }
}
