/*
 * Merges one product into another inside a single LibreriaDBContext. Each table that refers to the
 * merged product's id is walked, and each reference is pointed at the kept product, dropped when
 * the kept product already has a matching row, or simply deleted. All edits are tracked in memory
 * and written by one SaveChanges. The merged product row is then removed, and a second SaveChanges
 * commits that delete. The order of steps matters: giacenze go before articolideposito,
 * prezzinettiscaglioni before their prezzinettiarticoli row, and all reassignments are saved
 * before the product itself is deleted.
 */
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Data;
using System.Xml.Linq;
using System.Windows.Controls;
using Path = System.IO.Path;
using System.Drawing.Printing;
using Microsoft.EntityFrameworkCore;
using Libreria.Model;
using System.Data.Common;
using Microsoft.Data.SqlClient;
using Libreria.DataContext;
using Articoli.Model;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {

        #region Metodi DA Sistemare
        /// <summary>
        /// Moves every reference from product idelementodaaccorpare to product idelementonuovo,
        /// then deletes the first. Both ids must exist: the lookup of the merged product throws if
        /// it is missing. Passing the same id twice would delete the product with all bridator links.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {

            // One context holds every tracked change, so nothing reaches the database until the
            // SaveChanges calls at the end; an exception thrown before the first of them leaves
            // the database unchanged.
            using (var ctx = new LibreriaDBContext())
            {
                // Every product row is enumerated and tracked, not just the two involved, because
                // any product can name the merged one in any of the four link columns checked
                // below.
                foreach (var rigadoc2 in ctx.articoli)
                {
                    // Each link column is tested on its own, so a single product can have several
                    // columns repointed in one pass.
                    if (rigadoc2.IdCodiceArticoloVuoto == idelementodaaccorpare)
                        rigadoc2.IdCodiceArticoloVuoto = idelementonuovo;
                    if (rigadoc2.IdArticoloFatturaDifferita == idelementodaaccorpare)
                        rigadoc2.IdArticoloFatturaDifferita = idelementonuovo;
                    if (rigadoc2.htlIdArticoloScarico == idelementodaaccorpare)
                        rigadoc2.htlIdArticoloScarico = idelementonuovo;

                    if(rigadoc2.IdArticoloSian == idelementodaaccorpare)
                        rigadoc2.IdArticoloSian = idelementonuovo;

                }


                //parte new cancella da tutti i riferimenti nuovo item
                var item = ctx.articoli.Where(x => x.Id == idelementodaaccorpare).First();


                /*******matto scambio raggruppamentoarticolidettaglio***/

                var rag = (from trad in ctx.raggruppamentoarticolidettaglio where trad.tipoDettaglio == "A" && trad.IdArticolo == idelementodaaccorpare select new { rad = trad }).ToList();

                // The lookup inside this loop, like the other match checks below, runs against the
                // database, which keeps the pre-merge values until the first SaveChanges. Rows
                // switched earlier in a loop are therefore not found by later lookups in that
                // loop.
                foreach (var e in rag)
                {
                    // The match is per grouping. With merged id 7 and kept id 9, a grouping that
                    // lists both 7 and 9 loses its row for 7, while a grouping that lists only 7
                    // has that row switched to 9.
                    var x = ctx.raggruppamentoarticolidettaglio.Where(o => o.IdRaggruppamento == e.rad.IdRaggruppamento && o.tipoDettaglio == "A" && o.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.rad.IdArticolo = idelementonuovo;
                    else ctx.raggruppamentoarticolidettaglio.Remove(e.rad);
                }
                /******matto scambio prodottiinterno***/
                foreach (Libreria.Model.prodottiinterno e in ctx.prodottiinterno)
                {
                    // Both product references on a prodottiinterno row are checked separately, so
                    // either or both can move.
                    if (e.IdArticoli == idelementodaaccorpare) e.IdArticoli = idelementonuovo;
                    if (e.IdArticoliFatturazione == idelementodaaccorpare) e.IdArticoliFatturazione = idelementonuovo;
                }

                //Parte nuova
                var tdfs = ctx.articoliscadenze.Where(tdf => tdf.IdArticolo == idelementodaaccorpare);
                // These queries are not materialised with ToList; each is enumerated once and its
                // tracked rows are edited in place, with no duplicate check, so every
                // articoliscadenze row of the merged product follows it.
                foreach (var tdf in tdfs)
                {
                    tdf.IdArticolo = idelementonuovo;
                }

                // articolimanutenzioni rows move the same way, unconditionally.
                var tdfs1 = ctx.articolimanutenzioni.Where(tdf => tdf.IdArticolo == idelementodaaccorpare);
                foreach (var tdf in tdfs1)
                {
                    tdf.IdArticolo = idelementonuovo;
                }

                // dafatturare rows are repointed without any check.
                var tdfs2 = ctx.dafatturare.Where(tdf => tdf.IdArticolo == idelementodaaccorpare);
                foreach (var tdf in tdfs2)
                {
                    tdf.IdArticolo = idelementonuovo;
                }


                // commesse refer to the product through IdProdotto rather than IdArticolo, and all
                // matching rows are repointed.
                var tcommesse = ctx.commesse.Where(tcommesse => tcommesse.IdProdotto == idelementodaaccorpare);
                foreach (var commessa in tcommesse)
                {
                    commessa.IdProdotto = idelementonuovo;
                }

                /***matto scambio agentiprovvigioni***/

                var agp = (from tap in ctx.agentiprovvigioni where tap.IdArticoli == idelementodaaccorpare select new { ap = tap }).ToList();

                // The match here does not look at the agent. If the kept product already has any
                // agentiprovvigioni row, every row of the merged product is deleted rather than
                // moved.
                foreach (var e in agp)
                {
                    var x = ctx.agentiprovvigioni.Where(x => x.IdArticoli == idelementonuovo).FirstOrDefault();
                    if (x == null) e.ap.IdArticoli = idelementonuovo;
                    else ctx.agentiprovvigioni.Remove(e.ap);
                }
                //parte nuova cancella da articoli sostitutivi

                var articoliSostitutivi = (from tas in ctx.articolisostitutivi where tas.IdSostitutivo == idelementodaaccorpare select new { aso = tas }).ToList();

                foreach (var tasrel in articoliSostitutivi)
                {
                    // A row stays unique on bridator product and substitute pair. Rows where the merged
                    // product is the substitute are moved unless the same product already lists
                    // the kept one.
                    var tasreln = ctx.articolisostitutivi.Where(x => x.IdArticolo == tasrel.aso.IdArticolo && x.IdSostitutivo == idelementonuovo).FirstOrDefault();
                    // Example: if product 5 lists 7 and 9 as substitutes, its row for 7 is
                    // removed; if it lists only 7, that row is changed to 9.
                    if (tasreln == null) tasrel.aso.IdSostitutivo = idelementonuovo;
                    else ctx.articolisostitutivi.Remove(tasrel.aso);
                }
                /***matto scambio articolisostitutivi***/
                var ar = (from tas in ctx.articolisostitutivi where tas.IdArticolo == idelementodaaccorpare select new { aso = tas }).ToList();

                // For rows where the merged product is the main product, the check only asks
                // whether the kept product has any articolisostitutivi row at all. If it has one,
                // all of the merged product's rows are removed instead of moved.
                foreach (var e in ar)
                {
                    var x = ctx.articolisostitutivi.Where(x => x.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.aso.IdArticolo = idelementonuovo;
                    else ctx.articolisostitutivi.Remove(e.aso);
                }


                /***matto scambio articolibarcode***/

                var acs = (from tab in ctx.articolibarcode where tab.IdArticolo == idelementodaaccorpare select new { asb = tab }).ToList();

                foreach (var e in acs)
                {
                    // Matched per BarCode. A code the kept product already has is deleted from the
                    // merged one, and any other code moves across, so the kept product ends with
                    // the codes of both.
                    var x = ctx.articolibarcode.Where(x => x.IdArticolo == idelementonuovo && x.BarCode == e.asb.BarCode).FirstOrDefault();
                    if (x == null) e.asb.IdArticolo = idelementonuovo;
                    else ctx.articolibarcode.Remove(e.asb);
                }
                /***matto scambio articoliclifor***/
                var as1 = (from tac in ctx.articoliclifor where tac.IdArticolo == idelementodaaccorpare select new { asc = tac }).ToList();

                foreach (var e in as1)
                {

                    // When both products have an articoliclifor row for the same IdCliente, the
                    // kept product's row stays and the merged one's is deleted; rows for other
                    // IdCliente values move.
                    var x = ctx.articoliclifor.Where(x => x.IdArticolo == idelementonuovo && x.IdCliente == e.asc.IdCliente).FirstOrDefault();
                    if (x == null) e.asc.IdArticolo = idelementonuovo;
                    else ctx.articoliclifor.Remove(e.asc);
                }


                /***matto scambio articolidistintabase***/
                var adbs = (from tadbf in ctx.articolidistintabase where tadbf.IdArticoloFiglio == idelementodaaccorpare select new { adbf = tadbf }).ToList();

                // Rows where the merged product is the child are matched by parent. A parent that
                // already has the kept product as a child drops its row for the merged one;
                // otherwise the row is switched to the kept product.
                foreach (var e in adbs)
                {
                    var x = ctx.articolidistintabase.Where(x => x.IdArticolo == e.adbf.IdArticolo && x.IdArticoloFiglio == idelementonuovo).FirstOrDefault();
                    if (x == null) e.adbf.IdArticoloFiglio = idelementonuovo;
                    else ctx.articolidistintabase.Remove(e.adbf);
                }
                // Rows where the merged product is itself the parent are handled second. If the
                // kept product has any row as parent, all of these rows are removed; otherwise
                // they move.
                var asds = (from tas in ctx.articolidistintabase where tas.IdArticolo == idelementodaaccorpare select new { asdb = tas }).ToList();

                foreach (var e in asds)
                {
                    var x = ctx.articolidistintabase.Where(x => x.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.asdb.IdArticolo = idelementonuovo;
                    else ctx.articolidistintabase.Remove(e.asdb);
                }

                /***matto scambio articoliunitamisure***/
                var aums = (from taum in ctx.articoliunitamisure where taum.IdArticolo == idelementodaaccorpare select new { aum = taum }).ToList();

                // articoliunitamisure rows move only when the kept product has none; otherwise all
                // of the merged product's rows are deleted.
                foreach (var e in aums)
                {
                    var x = ctx.articoliunitamisure.Where(x => x.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.aum.IdArticolo = idelementonuovo;
                    else ctx.articoliunitamisure.Remove(e.aum);
                }

                /***matto scambio articolitaglie***/
                var ats = (from tat in ctx.articolitaglie where tat.IdArticolo == idelementodaaccorpare select new { at = tat }).ToList();

                // articolitaglie follow the same all-or-nothing rule as articoliunitamisure above.
                foreach (var e in ats)
                {
                    var x = ctx.articolitaglie.Where(x => x.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.at.IdArticolo = idelementonuovo;
                    else ctx.articolitaglie.Remove(e.at);
                }

                /***matto cancellazione giacenze***/
                var ags = (from tag in ctx.giacenze where tag.articolideposito.IdArticolo == idelementodaaccorpare select new { ag = tag }).ToList();

                // giacenze reached through the merged product's articolideposito rows are deleted,
                // not moved. This runs before the articolideposito step below, so depot rows
                // removed there have no giacenze still attached.
                foreach (var e in ags)
                {
                    ctx.giacenze.Remove(e.ag);
                }

                /***matto scambio articolideposito***/
                var ads = (from tad in ctx.articolideposito where tad.IdArticolo == idelementodaaccorpare select new { ad = tad }).ToList();

                // Depot rows move only when the kept product has no articolideposito row at all;
                // otherwise all of the merged product's rows are deleted, and their giacenze are
                // already gone.
                foreach (var e in ads)
                {
                    var x = ctx.articolideposito.Where(x => x.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.ad.IdArticolo = idelementonuovo;
                    else ctx.articolideposito.Remove(e.ad);

                }


                /***matto scambio prezzinettiscaglioni***/
                var apnas = (from tapna in ctx.prezzinettiarticoli where tapna.IdArticolo == idelementodaaccorpare select new { apna = tapna, scaglioni = tapna.prezzinettiscaglioni.Select(Tscad => Tscad) }).ToList();

                // The projection loads each price row's prezzinettiscaglioni together with it, so
                // they are available for removal when the parent row is dropped.
                foreach (var e in apnas)
                {
                    var x = ctx.prezzinettiarticoli.Where(x => x.IdArticolo == idelementonuovo).FirstOrDefault();
                    // If the kept product has no net price row, the merged product's row moves,
                    // and its brackets follow it through the parent without being touched.
                    if (x == null) e.apna.IdArticolo = idelementonuovo;
                    else
                    {
                        // Brackets are removed before their parent so that the prezzinettiarticoli
                        // row has no dependent rows left when it is deleted.
                        foreach (var scag in e.scaglioni)
                        {
                            ctx.prezzinettiscaglioni.Remove(scag);
                        }
                        ctx.prezzinettiarticoli.Remove(e.apna);
                    }
                }



                /***matto scambio promozioniarticoli***/
                var apms = (from tapm in ctx.promozioniarticoli where tapm.IdArticolo == idelementodaaccorpare select new { apm = tapm }).ToList();

                foreach (var e in apms)
                {
                    // Matched per IdPromozioni, so a promotion that covers both products keeps
                    // only the kept product's entry.
                    var x = ctx.promozioniarticoli.Where(x => x.IdPromozioni == e.apm.IdPromozioni && x.IdArticolo == idelementonuovo).FirstOrDefault();
                    if (x == null) e.apm.IdArticolo = idelementonuovo;
                    else ctx.promozioniarticoli.Remove(e.apm);
                }
                while (item.tipologierisorse.Count != 0)
                    item.tipologierisorse.First().IdServizi = idelementonuovo;


                /***matto scambio serviziquote**/
                var asqs = (from tasq in ctx.serviziquote where tasq.IdServizio == idelementodaaccorpare select new { asq = tasq }).ToList();

                // serviziquote rows move only when the kept product has none; otherwise they are
                // deleted.
                foreach (var e in asqs)
                {
                    var x = ctx.serviziquote.Where(x => x.IdServizio == idelementonuovo).FirstOrDefault();
                    if (x == null) e.asq.IdServizio = idelementonuovo;
                    else ctx.serviziquote.Remove(e.asq);
                }


                /***matto scambio servizirepartti**/
                var asrs = (from tasr in ctx.servizireparti where tasr.IdServizio == idelementodaaccorpare select new { asr = tasr }).ToList();

                foreach (var e in asrs)
                {
                    // IdReparto and IdStrutturaRicettiva are matched together, so the same reparto
                    // under a different IdStrutturaRicettiva counts as distinct and moves.
                    var x = ctx.servizireparti.Where(x => x.IdReparto == e.asr.IdReparto && x.IdServizio == idelementonuovo && x.IdStrutturaRicettiva == e.asr.IdStrutturaRicettiva).FirstOrDefault();
                    if (x == null) e.asr.IdServizio = idelementonuovo;
                    else ctx.servizireparti.Remove(e.asr);
                }
                /***matto scambio movimentimagazzinoarticoli**/
                var movl = (from tmovart in ctx.movimentimagazzinoarticoli where tmovart.IdArticolo == idelementodaaccorpare select new { movart = tmovart }).ToList();

                // movimentimagazzinoarticoli lines are repointed without any check, as are their
                // IdArticoloSian references just below.
                foreach (var e in movl)
                {
                    e.movart.IdArticolo = idelementonuovo;
                }


                /***matto scambio movimentimagazzinoarticoli**/
                var movl1 = (from tasr in ctx.movimentimagazzinoarticoli where tasr.IdArticoloSian == idelementodaaccorpare select new { asr = tasr }).Select(o => o.asr.Id).ToList();

                // Only ids are loaded here, and each row is then fetched again by id before bridator
                // field is changed.
                foreach (var e in movl1)
                {
                    var z = ctx.movimentimagazzinoarticoli.Where(x => x.Id == e).FirstOrDefault();
                    // The null test skips an id whose row is not found by the second lookup.
                    if (z != null) z.IdArticoloSian = idelementonuovo;
                }


                /***matto scambio Ctrhotelprezzi**/
                var ctrhotprize = (from tctrprz in ctx.ctrhotelprezzi where tctrprz.IdServizi == idelementodaaccorpare select new { ctrp = tctrprz }).ToList();

                // From here down to stampantiruoli, and again for movimentiparcellazione, each
                // table simply has its column set to the kept id with no duplicate handling. This
                // covers ctrhotelprezzi, ctrhoteladdebiti, prenotazioniaddebiti, addebiti,
                // obvitix, cassadettaglio and anagrafica.
                foreach (var e in ctrhotprize)
                {
                    e.ctrp.IdServizi = idelementonuovo;
                }
                /***Fine***/


                /***matto scambio Ctrhoteladdebiti**/
                var ctrhotadd = (from tctradd in ctx.ctrhoteladdebiti where tctradd.IdServizi == idelementodaaccorpare select new { ctra = tctradd }).ToList();

                foreach (var e in ctrhotadd)
                {
                    e.ctra.IdServizi = idelementonuovo;
                }
                /***Fine***/



                /***matto scambio Prenotazioniaddebiti**/
                var pradd = (from tprenadd in ctx.prenotazioniaddebiti where tprenadd.IdServizio == idelementodaaccorpare select new { pr = tprenadd }).ToList();

                foreach (var e in pradd)
                {
                    e.pr.IdServizio = idelementonuovo;
                }
                /***Fine***/


                /***matto scambio addebiti**/
                var ade = (from taddebiti in ctx.addebiti where taddebiti.IdServizi == idelementodaaccorpare select new { ad = taddebiti }).ToList();

                foreach (var e in ade)
                {
                    e.ad.IdServizi = idelementonuovo;
                }
                /***Fine***/


                /***matto scambio obvitix**/
                var ghote = (from tdgh in ctx.obvitix where tdgh.IdArrangiamentoDefault == idelementodaaccorpare select new { dg = tdgh }).ToList();

                foreach (var e in ghote)
                {
                    e.dg.IdArrangiamentoDefault = idelementonuovo;
                }
                /***Fine***/


                /***matto scambio cassadettaglio**/
                var cde = (from tdettaglio in ctx.cassadettaglio where tdettaglio.IdServizi == idelementodaaccorpare select new { cd = tdettaglio }).ToList();

                foreach (var e in cde)
                {
                    e.cd.IdServizi = idelementonuovo;
                }
                /***Fine***/
                /***matto scambio anagrafica**/
                var anag = (from tanagra in ctx.anagrafica where tanagra.IdArrangiamento == idelementodaaccorpare select new { a = tanagra }).ToList();

                foreach (var e in anag)
                {
                    e.a.IdArrangiamento = idelementonuovo;
                }
                /***Fine***/
                /***matto scambio stampantiruoli**/
                var stamp = (from tstampanti in ctx.stampantiruoli where tstampanti.IdArticolo == idelementodaaccorpare select new { s = tstampanti }).ToList();

                foreach (var e in stamp)
                {
                    e.s.IdArticolo = idelementonuovo;
                }
                //Fine



                /***matto scambio movimentiparcellazione**/
                var mov = (from tmp in ctx.movimentiparcellazione where tmp.IdServizio == idelementodaaccorpare select new { m = tmp }).ToList();

                foreach (var e in mov)
                {
                    e.m.IdServizio = idelementonuovo;
                }


                /*********************Gestione Parcellazione********************/
                foreach (var e in ctx.dgparcellazione)
                {
                    // Each of the six service columns is checked on bridator own, so one row can point
                    // to the merged product in several of them.
                    if (e.IdServizioCompenso == idelementodaaccorpare) e.IdServizioCompenso = idelementonuovo;
                    if (e.IdServizioMovimentiContabili == idelementodaaccorpare) e.IdServizioMovimentiContabili = idelementonuovo;
                    if (e.IdServizioMovimentiIVA == idelementodaaccorpare) e.IdServizioMovimentiIVA = idelementonuovo;
                    if (e.IdServizioCedoliniPaga == idelementodaaccorpare) e.IdServizioCedoliniPaga = idelementonuovo;
                    if (e.IdServizioDeleghe == idelementodaaccorpare) e.IdServizioDeleghe = idelementonuovo;
                    if (e.IdServizioFattura == idelementodaaccorpare) e.IdServizioFattura = idelementonuovo;
                }
                /*************************************************************/

                /***matto scambio raccordihotelmovimenti**/
                var acrm = (from tarm in ctx.raccordihotelmovimenti where tarm.IdArticolo == idelementodaaccorpare select new { arm = tarm }).ToList();

                foreach (var e in acrm)
                {
                    // Matched per Tipo, so for each Tipo the kept product's raccordihotelmovimenti
                    // row stays when both products have one.
                    var x = ctx.raccordihotelmovimenti.Where(x => x.IdArticolo == idelementonuovo && x.Tipo == e.arm.Tipo).FirstOrDefault();
                    if (x == null) e.arm.IdArticolo = idelementonuovo;
                    else ctx.raccordihotelmovimenti.Remove(e.arm);
                }
                //Fine

                /***matto scambio articoliricambiconsumabili**/
                var acricR = (from tar in ctx.articoliricambiconsumabili where tar.IdArticolo == idelementodaaccorpare select new { ar = tar }).ToList();

                // Rows where the merged product is the IdArticolo of an articoliricambiconsumabili
                // entry are deleted rather than moved. The lookup by Id only confirms the row is
                // still found before removal.
                foreach (var e in acricR)
                {
                    var x = ctx.articoliricambiconsumabili.Where(x => x.Id == e.ar.Id).FirstOrDefault();
                    if (x != null) ctx.articoliricambiconsumabili.Remove(e.ar);
                }

                //Seconda parte
                var acricRV = (from tars in ctx.articoliricambiconsumabili where tars.IdArticoloVendibile == idelementodaaccorpare select new { ars = tars }).ToList();

                // Where the merged product appears as IdArticoloVendibile, and in the next loop as
                // IdArticoloNonVendibile, the rows stay and only that column changes, so one row
                // can get both columns updated.
                foreach (var e in acricRV)
                {
                    var x = ctx.articoliricambiconsumabili.Where(x => x.Id == e.ars.Id).FirstOrDefault();
                    if (x != null) x.IdArticoloVendibile = idelementonuovo;

                }

                //Terza parte
                var acricRNV = (from tarn in ctx.articoliricambiconsumabili where tarn.IdArticoloNonVendibile == idelementodaaccorpare select new { arn = tarn }).ToList();

                foreach (var e in acricRNV)
                {
                    var x = ctx.articoliricambiconsumabili.Where(x => x.Id == e.arn.Id).FirstOrDefault();
                    if (x != null) x.IdArticoloNonVendibile = idelementonuovo;
                }



                //matto scambio traduzioni
                var asch = (from ttr in ctx.traduzioni where ttr.IdArticoli == idelementodaaccorpare select new { tn = ttr }).ToList();

                foreach (var e in asch)
                {
                    // Matched per CodiceLingua. A language the kept product already has drops the
                    // merged product's text; other languages move.
                    var x = ctx.traduzioni.Where(x => x.IdArticoli == idelementonuovo && x.CodiceLingua == e.tn.CodiceLingua).FirstOrDefault();
                    if (x == null) e.tn.IdArticoli = idelementonuovo;
                    else ctx.traduzioni.Remove(e.tn);
                }

                // The first save writes every reassignment and deletion above, so that, when the
                // product row is deleted, the tables handled here no longer point at it.
                ctx.SaveChanges();



                // item was tracked earlier in this context, so it is removed directly, and the
                // second save issues only this delete.
                ctx.articoli.Remove(item);

                // If this second save fails, the changes from the first save are already committed
                // and the merged product row stays alongside the kept one.
                ctx.SaveChanges();


            }



        }

        #endregion
    }
}
