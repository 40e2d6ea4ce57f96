/*
 * Sets up the accounting reason entity, which belongs to one accounting model and is referenced by
 * many tables. Several of those tables reference it more than once, through distinct keys. Apart
 * from the first, every link is one-to-many with the reason as the parent. Where a child holds
 * more than one reason key, both ends of each link carry the key name as a suffix, so EF Core
 * binds each key to its own navigation pair. Configure declares only relationships and sets no
 * column types.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Builders;

namespace Libreria.DataContext.Mapping
{
    public class causalicontabili : IEntityTypeConfiguration<Libreria.Model.causalicontabili>
    {
        public void Configure(EntityTypeBuilder<Libreria.Model.causalicontabili> modelBuilder)
        {
            // This is the only link where the reason is the child. Each reason points to one
            // accounting model through IdModellicontabili.
            modelBuilder.HasOne(z => z.modellicontabili)
                        .WithMany(z => z.causalicontabili)
                        .HasForeignKey(z => z.IdModellicontabili);

            // Customer and supplier records reference reasons four times, for purchase, sale and
            // their credit notes; every key needs bridator own suffixed navigation pair, otherwise EF
            // Core cannot pair the ends.
            modelBuilder.HasMany(z => z.clifor_IdCausaleAcquistoFE)
                        .WithOne(z => z.causalicontabili_IdCausaleAcquistoFE)
                        .HasForeignKey(z => z.IdCausaleAcquistoFE);

            modelBuilder.HasMany(z => z.clifor_IdCausaleVenditaFE)
                        .WithOne(z => z.causalicontabili_IdCausaleVenditaFE)
                        .HasForeignKey(z => z.IdCausaleVenditaFE);

            modelBuilder.HasMany(z => z.clifor_IdCausaleAcquistoNcFE)
                        .WithOne(z => z.causalicontabili_IdCausaleAcquistoNcFE)
                        .HasForeignKey(z => z.IdCausaleAcquistoNcFE);

            modelBuilder.HasMany(z => z.clifor_IdCausaleVenditaNcFE)
                        .WithOne(z => z.causalicontabili_IdCausaleVenditaNcFE)
                        .HasForeignKey(z => z.IdCausaleVenditaNcFE);

            // dgmagazzino holds four reason keys, one per suffix in the next four blocks, and each
            // has its own navigation pair in the same suffixed form.
            modelBuilder.HasMany(z => z.dgmagazzino_IdCausalePresentazioneDistinta)
                        .WithOne(z => z.causalicontabili_IdCausalePresentazioneDistinta)
                        .HasForeignKey(z => z.IdCausalePresentazioneDistinta);

            modelBuilder.HasMany(z => z.dgmagazzino_IdCausaleIncassoDistinta)
                        .WithOne(z => z.causalicontabili_IdCausaleIncassoDistinta)
                        .HasForeignKey(z => z.IdCausaleIncassoDistinta);

            modelBuilder.HasMany(z => z.dgmagazzino_IdCausaleAccreditoDistinta)
                        .WithOne(z => z.causalicontabili_IdCausaleAccreditoDistinta)
                        .HasForeignKey(z => z.IdCausaleAccreditoDistinta);

            modelBuilder.HasMany(z => z.dgmagazzino_IdCausaleInsolutoEfetto)
                        .WithOne(z => z.causalicontabili_IdCausaleInsolutoEfetto)
                        .HasForeignKey(z => z.IdCausaleInsolutoEfetto);

            // The two keys on documentimagazzino lack the Id prefix, so the foreign key
            // expressions must use exactly CausaleRegistrazioneDocumento and
            // CausaleRegistrazioneIncassoPagamento.
            modelBuilder.HasMany(z => z.documentimagazzino_CausaleRegistrazioneDocumento)
                        .WithOne(z => z.causalicontabili_CausaleRegistrazioneDocumento)
                        .HasForeignKey(z => z.CausaleRegistrazioneDocumento);

            modelBuilder.HasMany(z => z.documentimagazzino_CausaleRegistrazioneIncassoPagamento)
                        .WithOne(z => z.causalicontabili_CausaleRegistrazioneIncassoPagamento)
                        .HasForeignKey(z => z.CausaleRegistrazioneIncassoPagamento);

            // sezionaliiva rows carry two reason keys, so these pairs also keep suffixes.
            modelBuilder.HasMany(z => z.sezionaliiva_IdCausaleCorrispettivi)
                        .WithOne(z => z.causalicontabili_IdCausaleCorrispettivi)
                        .HasForeignKey(z => z.IdCausaleCorrispettivi);

            modelBuilder.HasMany(z => z.sezionaliiva_IdCausaleIncassoCorrispettivi)
                        .WithOne(z => z.causalicontabili_IdCausaleIncassoCorrispettivi)
                        .HasForeignKey(z => z.IdCausaleIncassoCorrispettivi);

            // primanota has a single reason key, so plain navigation names are enough. The same
            // holds for raccordihoteldocumenti at the end, and both use IdCausaleContabile.
            modelBuilder.HasMany(z => z.primanota)
                        .WithOne(z => z.causalicontabili)
                        .HasForeignKey(z => z.IdCausaleContabile);

            // dgcontabilita keeps two reason keys, again without the Id prefix, and each is paired
            // with a matching suffixed navigation.
            modelBuilder.HasMany(z => z.dgcontabilita_CespitiCausaleOrdinario)
                        .WithOne(z => z.causalicontabili_CespitiCausaleOrdinario)
                        .HasForeignKey(z => z.CespitiCausaleOrdinario);

            modelBuilder.HasMany(z => z.dgcontabilita_CespitiCausaleAnticipato)
                        .WithOne(z => z.causalicontabili_CespitiCausaleAnticipato)
                        .HasForeignKey(z => z.CespitiCausaleAnticipato);

            modelBuilder.HasMany(z => z.raccordihoteldocumenti)
                        .WithOne(z => z.causalicontabili)
                        .HasForeignKey(z => z.IdCausaleContabile);
        }
    }
}
