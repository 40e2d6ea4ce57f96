/*
 * Maps the relationships of the anagrafica entity for EF Core, which calls Configure once while it
 * builds the model after this configuration has been applied to the ModelBuilder. The first block
 * makes anagrafica the dependent side of five many-to-one links, each through its own key column
 * on anagrafica. The rest makes it the principal of one-to-many links whose key columns live on
 * the other entity types. Each call names both navigations and the key, so EF Core never has to
 * guess pairings, which matters where one type points to anagrafica through two or three columns.
 * No delete behavior is set, so EF Core's conventions pick it from each key's nullability.
 */
namespace Libreria.DataContext.Mapping
{
    using Microsoft.EntityFrameworkCore;
    using Microsoft.EntityFrameworkCore.Metadata.Builders;
    using Libreria.Model;

    /// <summary>
    /// The class has the same name as the entity it maps, so inside it the bare name anagrafica
    /// resolves to this mapping class; that is why the entity is written out as
    /// Libreria.Model.anagrafica in the interface and the parameter.
    /// </summary>
    public class anagrafica : IEntityTypeConfiguration<Libreria.Model.anagrafica>
    {
        /// <summary>
        /// Only relationships are set in this method, not keys, column types or table names. The
        /// parameter, despite its name, is the EntityTypeBuilder for anagrafica, so every chain
        /// starts from the anagrafica side.
        /// </summary>
        public void Configure(EntityTypeBuilder<Libreria.Model.anagrafica> modelBuilder)
        {
            // anagrafica holds IdTipoIncasso and points to one tipiincassi row, while tipiincassi
            // lists its rows through its anagrafica collection. Naming that collection in WithMany
            // ties both navigations to one relationship instead of two.
            modelBuilder
                .HasOne(z => z.tipiincassi)
                .WithMany(z => z.anagrafica)
                .HasForeignKey(z => z.IdTipoIncasso);
            modelBuilder
                .HasOne(z => z.tipologierisorse)
                .WithMany(z => z.anagrafica)
                .HasForeignKey(z => z.IdTipologieRisorse);
            modelBuilder
                .HasOne(z => z.ctrhotel)
                .WithMany(z => z.anagrafica)
                .HasForeignKey(z => z.IdCtrHotel);
            // The key column is IdArrangiamento, which does not match the navigation name
            // articoli, so HasForeignKey must name it explicitly.
            modelBuilder
                .HasOne(z => z.articoli)
                .WithMany(z => z.anagrafica)
                .HasForeignKey(z => z.IdArrangiamento);
            // This link runs from anagrafica to clifor through IdAgenziaHotel, while the clifor
            // collections further down run the other way through three columns. The two types are
            // thus joined four times, and each pair of navigations must stay unique to its key.
            modelBuilder
                .HasOne(z => z.clifor_IdAgenziaHotel)
                .WithMany(z => z.anagrafica_IdAgenziaHotel)
                .HasForeignKey(z => z.IdAgenziaHotel);
            // From here on, anagrafica is the principal and each collection holds the dependent
            // rows that carry bridator key.
            modelBuilder
                .HasMany(z => z.aziende)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // This is the second link from aziende, kept apart from the IdAnagrafica link by bridator
            // own navigation pair. The two navigations on each side must stay matched one to one,
            // or two relationships end up on one key.
            modelBuilder
                .HasMany(z => z.aziende_DomiciliazioneAtti)
                .WithOne(z => z.anagrafica_DomiciliazioneAtti)
                .HasForeignKey(z => z.DomiciliazioneAtti);
            // The unsuffixed pair, clifor and anagrafica, takes IdAnagrafica; every other link to
            // clifor uses navigations suffixed with its key name.
            modelBuilder
                .HasMany(z => z.clifor)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // clifor points to anagrafica three times: IdAnagrafica, IdRappresentanteFiscale and
            // FitoIdSoggettoAutorizzato. Renaming any of these navigations means renaming bridator
            // partner on the other type too.
            modelBuilder
                .HasMany(z => z.clifor_IdRappresentanteFiscale)
                .WithOne(z => z.anagrafica_IdRappresentanteFiscale)
                .HasForeignKey(z => z.IdRappresentanteFiscale);
            modelBuilder
                .HasMany(z => z.clifor_FitoIdSoggettoAutorizzato)
                .WithOne(z => z.anagrafica_FitoIdSoggettoAutorizzato)
                .HasForeignKey(z => z.FitoIdSoggettoAutorizzato);
            modelBuilder
                .HasMany(z => z.clientiinterno)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.agenda)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.trattative)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.referenti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // referenti points to anagrafica twice, IdAnagrafica through the plain pair and
            // IdReferente through the suffixed pair, so one referenti row can join two different
            // anagrafica rows.
            modelBuilder
                .HasMany(z => z.referenti_IdReferente)
                .WithOne(z => z.anagrafica_IdReferente)
                .HasForeignKey(z => z.IdReferente);
            modelBuilder
                .HasMany(z => z.tecnici)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.vettori)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.studio)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.studioprofessionisti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.conticorrenti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // The plain pair here follows IdAnagraficaObbligato rather than IdAnagrafica, and the
            // delegate key gets its own suffixed pair just below. Loading
            // aziendeattivitadatiannuali.anagrafica therefore follows IdAnagraficaObbligato.
            modelBuilder
                .HasMany(z => z.aziendeattivitadatiannuali)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagraficaObbligato);
            modelBuilder
                .HasMany(z => z.aziendeattivitadatiannuali_IdAnagraficaDelegato)
                .WithOne(z => z.anagrafica_IdAnagraficaDelegato)
                .HasForeignKey(z => z.IdAnagraficaDelegato);
            modelBuilder
                .HasMany(z => z.rapportilavoro)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.aziendecarichprinevani)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // The plain aziendeappalto pair follows EnteAppaltante, while IDCommittente, spelled
            // with a capital ID, takes the suffixed pair below; the lambda must match that exact
            // property spelling to compile.
            modelBuilder
                .HasMany(z => z.aziendeappalto)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.EnteAppaltante);
            modelBuilder
                .HasMany(z => z.aziendeappalto_IDCommittente)
                .WithOne(z => z.anagrafica_IDCommittente)
                .HasForeignKey(z => z.IDCommittente);
            // anagraficafamiliari joins two anagrafica rows, one through IdAnagrafica and one
            // through IdAnagraficaFamiliare, and each key is its own relationship with its own
            // delete behavior.
            modelBuilder
                .HasMany(z => z.anagraficafamiliari)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.anagraficafamiliari_IdAnagraficaFamiliare)
                .WithOne(z => z.anagrafica_IdAnagraficaFamiliare)
                .HasForeignKey(z => z.IdAnagraficaFamiliare);
            modelBuilder
                .HasMany(z => z.anagraficadatiannuali)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.anagraficaredditi)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.aziendesedi)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.anagraficadati770)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.clifordestinazioni)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.rapportilavoroprecedenti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.anagraficastorico)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.anagraficaoneri)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.rapportilavoro730)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.caaf)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.prenotazioni)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.prenotazionicomponenti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // The plain cassa pair follows IdAnagraficaIntestatario, and the suffixed pair below
            // follows IdAnagraficaReferente.
            modelBuilder
                .HasMany(z => z.cassa)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagraficaIntestatario);
            modelBuilder
                .HasMany(z => z.cassa_IdAnagraficaReferente)
                .WithOne(z => z.anagrafica_IdAnagraficaReferente)
                .HasForeignKey(z => z.IdAnagraficaReferente);
            // prenotazioniconti links through bridator billing key, IdAnagraficaFatturazione, not
            // IdAnagrafica.
            modelBuilder
                .HasMany(z => z.prenotazioniconti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagraficaFatturazione);
            // ldtestata770 and latestata770 are separate dependent types that each carry an
            // IdAnagrafica key, so the same key name on two types gives two independent
            // relationships.
            modelBuilder
                .HasMany(z => z.ldtestata770)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.latestata770)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // matrimonicontatti and matrimonieventi each point to anagrafica through a numbered
            // pair of keys; in both, the key ending in 1 gets the unsuffixed navigation and the
            // key ending in 2 gets the suffixed pair.
            modelBuilder
                .HasMany(z => z.matrimonicontatti)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica1);
            modelBuilder
                .HasMany(z => z.matrimonicontatti_IdAnagrafica2)
                .WithOne(z => z.anagrafica_IdAnagrafica2)
                .HasForeignKey(z => z.IdAnagrafica2);
            modelBuilder
                .HasMany(z => z.matrimonieventi)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdCommittente1);
            modelBuilder
                .HasMany(z => z.matrimonieventi_IdCommittente2)
                .WithOne(z => z.anagrafica_IdCommittente2)
                .HasForeignKey(z => z.IdCommittente2);
            modelBuilder
                .HasMany(z => z.tabellafe)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.rapportilavoroanf)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            modelBuilder
                .HasMany(z => z.preventivi)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
            // condomini follows the same two-key pattern: IdAnagraficaProprietario through the
            // plain pair, IdAnagraficaConduttore through the suffixed pair.
            modelBuilder
                .HasMany(z => z.condomini)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagraficaProprietario);
            modelBuilder
                .HasMany(z => z.condomini_IdAnagraficaConduttore)
                .WithOne(z => z.anagrafica_IdAnagraficaConduttore)
                .HasForeignKey(z => z.IdAnagraficaConduttore);
            // A relationship added after this one needs a collection on anagrafica, a reference on
            // the dependent type and a matching key property, or the lambdas will not compile.
            modelBuilder
                .HasMany(z => z.memorandum)
                .WithOne(z => z.anagrafica)
                .HasForeignKey(z => z.IdAnagrafica);
        }
    }
}
