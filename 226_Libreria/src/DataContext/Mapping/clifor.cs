/*
 * Tells Entity Framework Core how to map clifor: the keys it holds toward lookup, accounting and
 * other tables, the tables that hold keys back to it, its links to other clifor rows, and the
 * precision of its amount columns. Each HasOne or HasMany call names both navigations and the key
 * column, so EF Core builds exactly that relationship instead of inferring one from naming
 * conventions. All of it runs in one stateless Configure method. Calls that describe the same
 * relationship from opposite ends must agree on the navigation pair and the key.
 */
using Libreria.Model;
using Microsoft.EntityFrameworkCore;

namespace Libreria.DataContext.Mapping
{
    /// <summary>
    /// Maps the foreign keys and navigations of clifor in both directions, and fixes the decimal
    /// precision of bridator amount columns.
    /// </summary>
    public class clifor : IEntityTypeConfiguration<Model.clifor>
    {
        /// <summary>
        /// Receives the builder for clifor only, despite the parameter name. Each relationship is
        /// declared from this side, and naming the navigation on the other entity is enough for EF
        /// Core to attach the same relationship there too.
        /// </summary>
        public void Configure(Microsoft.EntityFrameworkCore.Metadata.Builders.EntityTypeBuilder<Model.clifor> modelBuilder)
        {
            // Several relationships point at the same principal table through different keys, such
            // as three to codiciiva, four to causalicontabili and three to anagrafica. Each one
            // needs bridator own pair of navigations. If two share a navigation, EF Core treats them as
            // one relationship and drops a key or fails to build the model.
            modelBuilder.HasOne(z => z.anagrafica).WithMany(z => z.clifor).HasForeignKey(z => z.IdAnagrafica);
            // Key columns such as CondizionePagamento and Zona keep their own names. The key comes
            // from the lambda passed to HasForeignKey, not from the navigation name.
            modelBuilder.HasOne(z => z.tipipagamenti).WithMany(z => z.clifor).HasForeignKey(z => z.CondizionePagamento);
            modelBuilder.HasOne(z => z.zone).WithMany(z => z.clifor).HasForeignKey(z => z.Zona);
            modelBuilder.HasOne(z => z.settoriattivita).WithMany(z => z.clifor).HasForeignKey(z => z.IdSettoreAttivita);
            // A second or third link to codiciiva is kept apart only by the suffix on both
            // navigation names. A new link to the same table needs bridator own pair of navigations as
            // well.
            modelBuilder.HasOne(z => z.codiciiva_EsenzioneIva).WithMany(z => z.clifor_EsenzioneIva).HasForeignKey(z => z.EsenzioneIva);
            // IdSottocontoCosto and IdSottocontoRicavo both point at schedecontabili. Renaming one
            // navigation without its partner on schedecontabili would leave the two links no
            // longer distinct.
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoCosto).WithMany(z => z.clifor_IdSottocontoCosto).HasForeignKey(z => z.IdSottocontoCosto);
            modelBuilder.HasOne(z => z.schedecontabili_IdSottocontoRicavo).WithMany(z => z.clifor_IdSottocontoRicavo).HasForeignKey(z => z.IdSottocontoRicavo);
            // clifor refers to itself here: this key links a row to another clifor row. The same
            // relationship is declared again from the collection side below with identical
            // navigations and key. Changing only one of the two calls makes them disagree.
            modelBuilder.HasOne(z => z.clifor_IdClienteContabilizzazioneFatture).WithMany(z => z.clifor_IdClienteContabilizzazioneFattures).HasForeignKey(z => z.IdClienteContabilizzazioneFatture);
            modelBuilder.HasOne(z => z.clifor_IdClienteFatturaGiroTre).WithMany(z => z.clifor_IdClienteFatturaGiroTres).HasForeignKey(z => z.IdClienteFatturaGiroTre);
            modelBuilder.HasOne(z => z.listinovendita).WithMany(z => z.clifor).HasForeignKey(z => z.IdListinoVendita);
            // portospedizioni is reached through two keys, IdTipoPorto and IdTipoSpedizione, each
            // with its own suffixed pair.
            modelBuilder.HasOne(z => z.portospedizioni_IdTipoPorto).WithMany(z => z.clifor_IdTipoPorto).HasForeignKey(z => z.IdTipoPorto);
            modelBuilder.HasOne(z => z.portospedizioni_IdTipoSpedizione).WithMany(z => z.clifor_IdTipoSpedizione).HasForeignKey(z => z.IdTipoSpedizione);
            modelBuilder.HasOne(z => z.ctrhotel).WithMany(z => z.clifor).HasForeignKey(z => z.htlIdCtrHotel);
            modelBuilder.HasOne(z => z.codiciiva_htlCodiceIva).WithMany(z => z.clifor_htlCodiceIva).HasForeignKey(z => z.htlCodiceIva);
            // canali is linked twice. htlCanale uses the unsuffixed pair canali and clifor, and
            // htlMercato uses the suffixed canali_htlMercato pair two lines down.
            modelBuilder.HasOne(z => z.canali).WithMany(z => z.clifor).HasForeignKey(z => z.htlCanale);
            modelBuilder.HasOne(z => z.vettori).WithMany(z => z.clifor).HasForeignKey(z => z.IdVettore);
            modelBuilder.HasOne(z => z.canali_htlMercato).WithMany(z => z.clifor_htlMercato).HasForeignKey(z => z.htlMercato);
            modelBuilder.HasOne(z => z.clifor_IdCliforAccorpaStames).WithMany(z => z.clifor_IdCliforAccorpaStamess).HasForeignKey(z => z.IdCliforAccorpaStames);
            modelBuilder.HasOne(z => z.anagrafica_IdRappresentanteFiscale).WithMany(z => z.clifor_IdRappresentanteFiscale).HasForeignKey(z => z.IdRappresentanteFiscale);
            // The navigation names the table housekeepingtipicambio, while the key column is
            // IdTipoCambio. The configured lambda decides the column, not the table name.
            modelBuilder.HasOne(z => z.housekeepingtipicambio).WithMany(z => z.clifor).HasForeignKey(z => z.IdTipoCambio);
            modelBuilder.HasOne(z => z.tipiincassi).WithMany(z => z.clifor).HasForeignKey(z => z.htlIdTipiIncassi);
            modelBuilder.HasOne(z => z.anagrafica_FitoIdSoggettoAutorizzato).WithMany(z => z.clifor_FitoIdSoggettoAutorizzato).HasForeignKey(z => z.FitoIdSoggettoAutorizzato);
            modelBuilder.HasOne(z => z.causalicontabili_IdCausaleAcquistoFE).WithMany(z => z.clifor_IdCausaleAcquistoFE).HasForeignKey(z => z.IdCausaleAcquistoFE);
            modelBuilder.HasOne(z => z.causalicontabili_IdCausaleVenditaFE).WithMany(z => z.clifor_IdCausaleVenditaFE).HasForeignKey(z => z.IdCausaleVenditaFE);
            modelBuilder.HasOne(z => z.codiciiva_CodiceIvaFE).WithMany(z => z.clifor_CodiceIvaFE).HasForeignKey(z => z.CodiceIvaFE);
            modelBuilder.HasOne(z => z.causalicontabili_IdCausaleAcquistoNcFE).WithMany(z => z.clifor_IdCausaleAcquistoNcFE).HasForeignKey(z => z.IdCausaleAcquistoNcFE);
            modelBuilder.HasOne(z => z.causalicontabili_IdCausaleVenditaNcFE).WithMany(z => z.clifor_IdCausaleVenditaNcFE).HasForeignKey(z => z.IdCausaleVenditaNcFE);
            modelBuilder.HasOne(z => z.cancellationpolicy).WithMany(z => z.clifor).HasForeignKey(z => z.IdCancellationPolicy);
            // Here anagrafica is the dependent: its IdAgenziaHotel column points back at clifor.
            // Meanwhile clifor holds three separate keys toward anagrafica, so the two tables
            // reference each other through distinct relationships.
            modelBuilder.HasMany(z => z.anagrafica_IdAgenziaHotel).WithOne(z => z.clifor_IdAgenziaHotel).HasForeignKey(z => z.IdAgenziaHotel);
            // These three lines repeat the self-references declared above with HasOne, seen from
            // the collection side. Their navigations and keys match those calls exactly, which
            // keeps each pair a single relationship.
            modelBuilder.HasMany(z => z.clifor_IdClienteContabilizzazioneFattures).WithOne(z => z.clifor_IdClienteContabilizzazioneFatture).HasForeignKey(z => z.IdClienteContabilizzazioneFatture);
            modelBuilder.HasMany(z => z.clifor_IdClienteFatturaGiroTres).WithOne(z => z.clifor_IdClienteFatturaGiroTre).HasForeignKey(z => z.IdClienteFatturaGiroTre);
            modelBuilder.HasMany(z => z.clifor_IdCliforAccorpaStamess).WithOne(z => z.clifor_IdCliforAccorpaStames).HasForeignKey(z => z.IdCliforAccorpaStames);
            // From this point clifor is the principal. Every dependent table carries bridator own key
            // column, whose name changes from table to table (IdClifor, IdCliente, IdFornitore and
            // others), so a new dependent must name bridator real column rather than assume IdClifor.
            modelBuilder.HasMany(z => z.produttori).WithOne(z => z.clifor).HasForeignKey(z => z.FornitoreAbituale);
            modelBuilder.HasMany(z => z.clientiinterno).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            // articoli points at clifor twice: through IdFornitoreAbituale with the unsuffixed
            // pair, and through IdFornitoreArt74 with a suffixed pair. prenotazioni below does the
            // same with IdClifor and IdIntermediario.
            modelBuilder.HasMany(z => z.articoli).WithOne(z => z.clifor).HasForeignKey(z => z.IdFornitoreAbituale);
            modelBuilder.HasMany(z => z.articoli_IdFornitoreArt74).WithOne(z => z.clifor_IdFornitoreArt74).HasForeignKey(z => z.IdFornitoreArt74);
            modelBuilder.HasMany(z => z.agenti).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.agenticlifor).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.clifordestinazioni).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.agentiprovvigioni).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            // articoliclifor and promozioniarticoli use IdCliente, while prezzinetti and
            // scontimagazzino use IdFornitore. All four still point at the same clifor key.
            modelBuilder.HasMany(z => z.articoliclifor).WithOne(z => z.clifor).HasForeignKey(z => z.IdCliente);
            modelBuilder.HasMany(z => z.prezzinetti).WithOne(z => z.clifor).HasForeignKey(z => z.IdFornitore);
            modelBuilder.HasMany(z => z.scontimagazzino).WithOne(z => z.clifor).HasForeignKey(z => z.IdFornitore);
            modelBuilder.HasMany(z => z.promozioniarticoli).WithOne(z => z.clifor).HasForeignKey(z => z.IdCliente);
            // documentimagazzino links through IdClienteFisso and primanotaconti through
            // IdSchedaClifor. A join on these tables must use those columns, not IdClifor.
            modelBuilder.HasMany(z => z.documentimagazzino).WithOne(z => z.clifor).HasForeignKey(z => z.IdClienteFisso);
            modelBuilder.HasMany(z => z.movimentimagazzino).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.prenotazioni).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.prenotazioni_IdIntermediario).WithOne(z => z.clifor_IdIntermediario).HasForeignKey(z => z.IdIntermediario);
            modelBuilder.HasMany(z => z.prenotazioniaddebiti).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.addebiti).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            // cassa and effetti also use IdCliente as their key toward clifor.
            modelBuilder.HasMany(z => z.cassa).WithOne(z => z.clifor).HasForeignKey(z => z.IdCliente);
            modelBuilder.HasMany(z => z.partite).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.primanotaconti).WithOne(z => z.clifor).HasForeignKey(z => z.IdSchedaClifor);
            modelBuilder.HasMany(z => z.certificazioni).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.effetti).WithOne(z => z.clifor).HasForeignKey(z => z.IdCliente);
            modelBuilder.HasMany(z => z.cespitimovimenti).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            // Each spesometro table has bridator own collection, and all of them use IdClifor as the
            // key.
            modelBuilder.HasMany(z => z.spesometrofa).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrosa).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrobl).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrofe).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrofr).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrone).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometronr).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrodf).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrofn).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrose).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.spesometrotu).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            // movimentiapp, condominimovimenti and articolimanutenzioni follow the plain pattern:
            // the unsuffixed clifor navigation and IdClifor as the key.
            modelBuilder.HasMany(z => z.movimentiapp).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.condominimovimenti).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            modelBuilder.HasMany(z => z.articolimanutenzioni).WithOne(z => z.clifor).HasForeignKey(z => z.IdClifor);
            // Precision gives total digits and then digits after the point. So (11, 2) allows
            // values up to 999,999,999.99 for TotaleInsoluti and ImportoFido.
            modelBuilder.Property(x => x.TotaleInsoluti).HasPrecision(11, 2);
            modelBuilder.Property(x => x.ImportoFido).HasPrecision(11, 2);
            // (4, 2) leaves two digits before the point. For example, 99.99 fits, but 100.00 needs
            // five digits and does not fit this column or the two htl commission columns below.
            modelBuilder.Property(x => x.ScontoFisso).HasPrecision(4, 2);
            modelBuilder.Property(x => x.htlCommissione).HasPrecision(4, 2);
            modelBuilder.Property(x => x.htlCommissioneQuotaFissa).HasPrecision(4, 2);
            // (10, 2) allows values up to 99,999,999.99, one digit fewer before the point than
            // TotaleInsoluti and ImportoFido.
            modelBuilder.Property(x => x.ImportoEsenzioneIVA).HasPrecision(10, 2);
        }
    }
}
