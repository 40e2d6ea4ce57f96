/*
 * Configures the dgmagazzino settings entity: an explicit Id key, seven foreign keys and the
 * decimal precision of twelve cost and value columns. Two links go to codiciiva and four to
 * causalicontabili, so those relationships name both navigations explicitly; without the paired
 * inverses EF Core could not match them by convention. Only the navigations are configured here,
 * so whether each key may be null follows from the property types in the model class.
 */
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class dgmagazzino : IEntityTypeConfiguration<Libreria.Model.dgmagazzino>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.dgmagazzino> modelBuilder)
        {
            modelBuilder
                .HasKey(z => z.Id);

            // This unsuffixed codiciiva pair belongs to CodiceIvaArticoli; the excise exemption
            // code uses bridator own pair below.
            modelBuilder
                .HasOne(z => z.codiciiva)
                .WithMany(z => z.dgmagazzino)
                .HasForeignKey(z => z.CodiceIvaArticoli);

            // Four distinct causal links for bill presentation, collection, credit and unpaid
            // effect; renaming one side requires renaming bridator inverse too.
            modelBuilder
                .HasOne(z => z.causalicontabili_IdCausalePresentazioneDistinta)
                .WithMany(z => z.dgmagazzino_IdCausalePresentazioneDistinta)
                .HasForeignKey(z => z.IdCausalePresentazioneDistinta);

            modelBuilder
                .HasOne(z => z.causalicontabili_IdCausaleIncassoDistinta)
                .WithMany(z => z.dgmagazzino_IdCausaleIncassoDistinta)
                .HasForeignKey(z => z.IdCausaleIncassoDistinta);

            modelBuilder
                .HasOne(z => z.causalicontabili_IdCausaleAccreditoDistinta)
                .WithMany(z => z.dgmagazzino_IdCausaleAccreditoDistinta)
                .HasForeignKey(z => z.IdCausaleAccreditoDistinta);

            modelBuilder
                .HasOne(z => z.causalicontabili_IdCausaleInsolutoEfetto)
                .WithMany(z => z.dgmagazzino_IdCausaleInsolutoEfetto)
                .HasForeignKey(z => z.IdCausaleInsolutoEfetto);

            // IdDocumentoVenditaBanco links to documentimagazzino; its key name differs from the
            // navigation, so it must be named here.
            modelBuilder
                .HasOne(z => z.documentimagazzino)
                .WithMany(z => z.dgmagazzino)
                .HasForeignKey(z => z.IdDocumentoVenditaBanco);

            modelBuilder
                .HasOne(z => z.codiciiva_CodiceIvaEsenzioneAccise)
                .WithMany(z => z.dgmagazzino_CodiceIvaEsenzioneAccise)
                .HasForeignKey(z => z.CodiceIvaEsenzioneAccise);

            // The three Scaglione columns use precision 11, scale 2, so each holds up to
            // 999999999.99, far wider than the amounts stored beside them.
            modelBuilder
                .Property(x => x.SpeseRBScaglione01)
                .HasPrecision(11, 2);

            modelBuilder
                .Property(x => x.SpeseRBScaglione02)
                .HasPrecision(11, 2);

            modelBuilder
                 .Property(x => x.SpeseRBScaglione03)
                 .HasPrecision(11, 2);

            // Precision 5, scale 2 caps each of the seven charge columns from here through
            // SpeseRIDAltraBanca at 999.99.
            modelBuilder
                 .Property(x => x.SpeseRBSpese01)
                 .HasPrecision(5, 2);

            modelBuilder
                 .Property(x => x.SpeseRBSpese02)
                 .HasPrecision(5, 2);

            modelBuilder
                 .Property(x => x.SpeseRBSpese03)
                 .HasPrecision(5, 2);

            modelBuilder
                 .Property(x => x.SpeseRBStessaBanca)
                 .HasPrecision(5, 2);

            modelBuilder
                 .Property(x => x.SpeseRBAltraBanca)
                 .HasPrecision(5, 2);

            modelBuilder
                 .Property(x => x.SpeseRIDStessaBanca)
                 .HasPrecision(5, 2);

            modelBuilder
                 .Property(x => x.SpeseRIDAltraBanca)
                 .HasPrecision(5, 2);

            // SpeseTR is narrower: precision 4, scale 2, so at most 99.99.
            modelBuilder
                 .Property(x => x.SpeseTR)
                 .HasPrecision(4, 2);

            // Scale 5 out of precision 6 leaves one integer digit: ValoreAccise keeps five decimal
            // places but cannot reach 10, so 1.23456 fits and 12.3 does not.
            modelBuilder
                 .Property(x => x.ValoreAccise)
                 .HasPrecision(6, 5);
        }
    }
}
