/*
 * Reads reservations, charges, cash documents, charge cards and logs for one day or period from
 * LibreriaDBContext and copies them into the module's own model collections for a daily summary.
 * The constructor loads departments and articles once and keeps them in fields; CaricaReparti and
 * CaricaServizi hand those same collections out, and CaricaPresenzeArrangiamento reads them back
 * to build its rows. Every other loader opens its own short-lived context, filters by structure
 * and date, and returns a new ObservableCollection. CaricaCassa and CaricaPresenzeArrangiamento
 * also add rows to and change lists the caller passes in. Several filters depend on
 * InfoGlobali.LivelloVisibilita and InfoGlobali.LicenzaUso.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using RiassuntoGiornaliero.Model;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;

namespace RiassuntoGiornaliero.DataAccess
{
    public partial class RiassuntoGiornalieroProvider
    {
        /// <summary>
        /// Every department, sorted by Descrizione; loaded once in the constructor and returned as
        /// this same instance by CaricaReparti.
        /// </summary>
        ObservableCollection<Reparti> listareparti;
        /// <summary>
        /// Every article with its quotas, loaded once; CaricaPresenzeArrangiamento looks up article
        /// codes here, so an article missing from it makes that lookup throw.
        /// </summary>
        ObservableCollection<Servizi> listaservizi;
        /// <summary>
        /// Id of the department used as the reference level for service rows in
        /// CaricaPresenzeArrangiamento; the constructor always overwrites this starting value.
        /// </summary>
        int idsoggiorno = 1;
        public RiassuntoGiornalieroProvider()
        {
            // Each department entity is copied property by property into a Reparti model, so
            // nothing returned keeps a reference to the context that is disposed at the end of the
            // block.
            listareparti = new ObservableCollection<Reparti>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.reparti)
                {
                    Reparti ritorno = new Reparti();
                    GestioneDB.CopiaProprieta(item, ritorno);
                    listareparti.Add(ritorno);
                }
                // Sorting happens in memory after the copy, so the departments come out ordered by
                // Descrizione whatever order the database returns.
                listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione).ToList()); 
                listaservizi = new ObservableCollection<Servizi>();
                // Include("serviziquote") loads each article's quotas with the article itself, so
                // the inner loop at 39 reads them without a further query per article.
                foreach (var item in BRIRAFEN.articoli.Include("serviziquote"))
                {
                    Servizi ritorno = new Servizi();
                    GestioneDB.CopiaProprieta(item, ritorno);
                    listaservizi.Add(ritorno);
                    // ListaQuote is always set, even to an empty collection, so code that reads an
                    // article's quotas never meets a null list.
                    ritorno.ListaQuote = new ObservableCollection<Serviziquote>();
                    foreach (var itemq in item.serviziquote)
                    {
                        Serviziquote ritorno1 = new Serviziquote();
                        GestioneDB.CopiaProprieta(itemq, ritorno1);
                        ritorno.ListaQuote.Add(ritorno1);
                    }
                }

            }
            // Throws if no department has TipoProduzione 1; bridator Id anchors the indentation of the
            // board rows in CaricaPresenzeArrangiamento.
            idsoggiorno = listareparti.First(x => x.TipoProduzione == 1).Id;
        }

        /// <summary>
        /// Returns the cached field, not a copy, so every caller shares one collection with this
        /// provider.
        /// </summary>
        internal ObservableCollection<Servizi> CaricaServizi()
        {
            return listaservizi;
        }

        internal ObservableCollection<Reparti> CaricaReparti()
        {
            return listareparti;
        }

        /// <summary>
        /// Returns only channels whose Tipo is "R", freshly read on each call.
        /// </summary>
        internal ObservableCollection<Canali> CaricaCanali()
        {
            ObservableCollection<Canali> ritorno = new ObservableCollection<Canali>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.canali.Where(x => x.Tipo == "R"))
                {
                    Canali ritorno1 = new Canali();
                    GestioneDB.CopiaProprieta(item, ritorno1);
                    ritorno.Add(ritorno1);
                }
                return ritorno;

            }
            
        }

        /// <summary>
        /// Reads every accommodation structure with no filter, one copy per entity.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> ritorno = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.strutturericettive)
                {
                    Strutturericettive ritorno1 = new Strutturericettive();
                    GestioneDB.CopiaProprieta(item, ritorno1);
                    ritorno.Add(ritorno1);

                }
            }
            return ritorno;
        }

        /// <summary>
        /// Gives the charges dated exactly datafiltro, each with a slim Servizi (Id, Descrizione,
        /// htlTipoServizio) and a channel. idstruttura 0 means all structures, and a charge whose
        /// reservation has no structure counts as belonging to the requested one.
        /// </summary>
        internal ObservableCollection<Addebiti> CaricaAddebiti(int idstruttura, DateTime datafiltro)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Projecting to an anonymous type lets the structure, channel and exclusion tests
                // below run in the database query; the query is only built here and runs when the
                // foreach at 119 enumerates it.
                var Tadd = BRIRAFEN.addebiti.Where(x => x.DataAddebito == datafiltro && ((x.IdPrenotazioniComponenti == null || x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null || (x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != null && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == true))))
                                                .Select(x => new
                                                {
                                                    addebito = x,
                                                    servizio = x.articoli,
                                                    idstruttura = x.prenotazionicomponenti != null && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null ? idstruttura : x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva,
                                                    canalegpa = x.gestionepuntiaddebito != null && x.gestionepuntiaddebito.canali != null ? x.gestionepuntiaddebito.canali : null,
                                                    idcanaleea = x.prenotazionicomponenti != null && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA" ? x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdCanale : (int?)null,
                                                    swesclusione = x.IdCassa != null && x.cassa.Sezionale == 9 ? true : false,
                                                    stato = x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato,
                                                    statocassa = x.cassa.prenotazioni.Stato
                                                });
                // A reservation with no structure was given the requested idstruttura in the
                // projection, so this filter keeps it.
                if (idstruttura != 0)
                    Tadd = Tadd.Where(x => x.idstruttura == idstruttura);
                // Non-administrators do not see charges settled on a cash document of sezionale 9,
                // the same rule CaricaCassa applies to cash documents.
                if (InfoGlobali.LivelloVisibilita != InfoGlobali.LivelliVisibilita.Amministratori)
                {
                    Tadd = Tadd.Where(x => x.swesclusione != true);
                }
                ObservableCollection<Addebiti> ritorno = new ObservableCollection<Addebiti>();
                foreach (var item in Tadd)
                {
                    Addebiti ritorno1 = new Addebiti();
                    GestioneDB.CopiaProprieta(item.addebito, ritorno1);
                    ritorno1.Servizio = new Servizi();
                    ritorno1.Servizio.Id = item.servizio.Id;
                    ritorno1.Servizio.Descrizione = item.servizio.Descrizione;
                    ritorno1.Servizio.htlTipoServizio = item.servizio.htlTipoServizio;
                    // A posting point's channel has priority; the licence rule below only runs
                    // when no channel was set here.
                    if (item.canalegpa != null )
                        ritorno1.CanaleAddebito = item.canalegpa.Id;
                    // With licence code 862 a charge without a posting-point channel gets channel
                    // 14 when bridator reservation is in state EA and 13 otherwise.
                    if (InfoGlobali.LicenzaUso == "862" && ritorno1.CanaleAddebito == null)
                    {
                        // When the reservation is EA but the cash document's own reservation has a
                        // non-empty state, that state decides. For example, reservation EA and
                        // cash reservation "CO" gives stato "CO" and channel 13.
                        string stato = item.stato;
                        if (!string.IsNullOrEmpty(item.statocassa)  && stato == "EA")
                            stato = item.statocassa;
                        if (stato =="EA")
                            ritorno1.CanaleAddebito = 14;
                        else
                            ritorno1.CanaleAddebito = 13;
                    }
                    ritorno.Add(ritorno1);
                }
                return new ObservableCollection<Addebiti>(ritorno);
            }
        }
        /// <summary>
        /// Builds each payment type by hand with only Id, Descrizione and swContanti; the caller
        /// passes this list as listaincassiprima to CaricaCassa.
        /// </summary>
        internal ObservableCollection<Tipiincassi> CaricaTipiIncassi()
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var ritorno = new ObservableCollection<Tipiincassi>();
                foreach (var item in BRIRAFEN.tipiincassi)
                {
                    ritorno.Add(new Tipiincassi
                    {
                        Id = item.Id,
                        Descrizione = item.Descrizione,
                        swContanti = item.swContanti
                    });
                }
                return ritorno;
            }
        }


        /// <summary>
        /// Totals one day's cash documents for one structure into listacassa, one StampaCassa row
        /// per document type, and returns the payment types used, each with its Valore summed.
        /// listacassa is changed in place and can already hold rows. listaincassiprima must contain
        /// every IdTipoIncasso found in the documents, or First at 229 throws.
        /// </summary>
        internal ObservableCollection<Tipiincassi> CaricaCassa(int idstruttura, DateTime datafiltro, ObservableCollection<StampaCassa> listacassa, ObservableCollection<Tipiincassi> listaincassiprima)
        {
            decimal sospesi = 0;
            decimal abbuoni = 0;

            // Table 95 links each document type (Codice) to a Sottotipo that sets the sign of its
            // amounts; a type missing from it makes First at 185 throw.
            ObservableCollection<Tabelle> listatabelle = GestoreTabelle.GetTabelle(95);
            ObservableCollection<Tipiincassi> listaincassi = new ObservableCollection<Tipiincassi>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The Includes load payments, open items, detail lines and the cash documents
                // behind each deposit line in one query. Documents whose electronic-invoice data
                // has a non-empty CodiceAutoFattura are left out.
                foreach (Libreria.Model.cassa item in BRIRAFEN.cassa.Include("datife").
                    Include("cassaincassi").Include("partite").Include("cassadettaglio").Include("cassadettaglio_IdCassaDifferita").Include("cassadettaglio.cassaacconti").
                    Include("cassadettaglio.cassaacconti.cassa").Where(x => x.DataDocumento == datafiltro && x.IdStrutturaRicettiva == idstruttura && (x.IdDatiFe == null || x.datife.CodiceAutoFattura == null || x.datife.CodiceAutoFattura == "")))
                {
                    bool eseguiinserimento = false;
                    // Despite bridator name, eseguiinserimento true means the document is skipped:
                    // sezionale 9 documents are hidden from non-administrators.
                    if (InfoGlobali.LivelloVisibilita != InfoGlobali.LivelliVisibilita.Amministratori && item.Sezionale == 9)
                        eseguiinserimento = true;
                    if (!eseguiinserimento)
                    {
                        Tabelle td = listatabelle.First(x => x.Codice == item.TipoDocumento);
                        decimal molt = 1;
                        // "E" counts as income (+1), "U" as outgoing (-1), and any other subtype
                        // as off-register (0), which also sets payment values to zero at 232.
                        switch (td.Sottotipo)
                        {
                            case "E":
                                molt = 1;
                                break;
                            case "U":
                                molt = -1;
                                break;
                            default:
                                molt = 0;
                                break;
                        }
                        // Rows are matched on TipoDocumento, so several documents of one type add
                        // into one row, including a row the caller already put in listacassa.
                        StampaCassa td1 = listacassa.FirstOrDefault(x => x.TipoDocumento == item.TipoDocumento);
                        if (td1 == null)
                        {
                            td1 = new StampaCassa();
                            td1.TipoDocumento = item.TipoDocumento;
                            td1.Descrizione = td.Descrizione;
                            listacassa.Add(td1);
                        }
                        // A deferred document goes only to DaFatturare, and one with an unpaid
                        // amount only to NonPagato; neither adds bridator payments by method.
                        if (item.swDifferito == true)
                            td1.DaFatturare = FunzioniNumeriche.AggiungiValore(td1.DaFatturare, item.TotaleDocumento);
                        else
                            if (!FunzioniNumeriche.IsNullOrZero(item.CorrispettivoNonPagato))
                        {
                            td1.NonPagato = FunzioniNumeriche.AggiungiValore(td1.NonPagato, item.TotaleDocumento);
                        }
                        else
                        {
                            // Only a document that is neither deferred nor unpaid adds to Entrate,
                            // Uscite or FuoriCassa by its sign and spreads its payments over
                            // payment types.
                            if (molt > 0)
                                td1.Entrate = FunzioniNumeriche.AggiungiValore(td1.Entrate, item.TotaleDocumento);
                            else if (molt < 0)
                                td1.Uscite = FunzioniNumeriche.AggiungiValore(td1.Uscite, item.TotaleDocumento);
                            else
                                td1.FuoriCassa = FunzioniNumeriche.AggiungiValore(td1.FuoriCassa, item.TotaleDocumento);
                            foreach (Libreria.Model.cassaincassi itemi in item.cassaincassi)
                            {
                                var td2 = listaincassi.FirstOrDefault(x => x.Id == itemi.IdTipoIncasso);
                                if (td2 == null)
                                {
                                    td2 = listaincassiprima.First(x => x.Id == itemi.IdTipoIncasso);
                                    listaincassi.Add(td2);
                                }
                                // The payment is multiplied by the document's sign: a 50 payment
                                // on a "U" document adds -50, and on an off-register document adds
                                // 0.
                                td2.Valore = FunzioniNumeriche.AggiungiValore(td2.Valore, itemi.Valore * molt);
                            }
                        }
                        decimal? importoacconti = null;
                        // Equivalent to swDifferito not being true, so deposits are read for
                        // unpaid documents as well as paid ones, but never for deferred ones.
                        if (((item.swDifferito != null && item.swDifferito == false)) || item.swDifferito == null)
                        {
                            // Deposit lines are the detail lines of Tipo "A"; a document without
                            // any gives a sum of 0 and skips the block below.
                            importoacconti = item.cassadettaglio.Where(x => x.Tipo == "A").Sum(x => x.Valore);
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(importoacconti))
                        {
                            td1.Acconti = FunzioniNumeriche.AggiungiValore(td1.Acconti, item.cassadettaglio.Where(x => x.Tipo == "A").Sum(x => x.Valore));
                            foreach (var itemd in item.cassadettaglio.Where(x => x.Tipo == "A"))
                            {
                                // A deposit whose source cash document has type "CP" is moved from
                                // Entrate into DiCuiCaparre. For example, a 100 deposit from a CP
                                // document adds 100 to Acconti and DiCuiCaparre and takes 100 off
                                // Entrate.
                                if (itemd.cassaacconti.cassa.TipoDocumento == "CP")
                                {
                                    td1.DiCuiCaparre = FunzioniNumeriche.AggiungiValore(td1.DiCuiCaparre, itemd.Valore);
                                    td1.Entrate = FunzioniNumeriche.SottraiValore(td1.Entrate, itemd.Valore);
                                }
                            }
                        }
                        // Open items and cash discounts are summed across all documents shown,
                        // whatever their type, and become single extra rows after the loop.
                        sospesi = sospesi + (item.partite == null ? 0 : item.partite.Sum(x => x.Importo));
                        abbuoni = Libreria.FunzioniNumeriche.ToDecimal(abbuoni) + Libreria.FunzioniNumeriche.ToDecimal(item.ScontoCassa);

                    }

                }
                // Open items and discounts are added as Uscite rows with the fixed types "SOSPESI"
                // and "ABBUONI", and only when their total is not zero.
                if (sospesi != 0)
                {
                    StampaCassa td1 = new StampaCassa();
                    td1.TipoDocumento = "SOSPESI";
                    td1.Descrizione = "Ammontare andato a sospeso";
                    td1.Uscite = sospesi;
                    listacassa.Add(td1);
                }
                if (abbuoni != 0)
                {
                    StampaCassa td1 = new StampaCassa();
                    td1.TipoDocumento = "ABBUONI";
                    td1.Descrizione = "Sconti cassa";
                    td1.Uscite = abbuoni;
                    listacassa.Add(td1);
                }
            }
            return listaincassi;
        }
        /// <summary>
        /// Adds one StampaReparti row per accommodation service to listareparti and counts the
        /// guests who have that service on datafiltro. Guests count when present, in the structure,
        /// with a stay covering the day and a reservation not in state CA, CC or EA.
        /// Non-administrators do not see reservations whose swNR is true. livello sets the
        /// indentation of new row descriptions.
        /// </summary>
        public void CaricaPresenzeArrangiamento(int idstruttura, DateTime datafiltro, ObservableCollection<StampaReparti> listareparti,int livello)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // A stay covers datafiltro when DataArrivo is on or before it and DataPartenza
                // after it, so the departure day itself is not counted.
                var Tres = BRIRAFEN.prenotazionicomponenti.Where(TPComponenti => TPComponenti.prenotazionidettaglio.DataArrivo <= datafiltro && TPComponenti.prenotazionidettaglio.DataPartenza > datafiltro && TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura
                                                    && TPComponenti.swPresente != null
                                                    && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CA"
                                                    && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC"
                                                    && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA"
                                                    && (InfoGlobali.LivelloVisibilita == InfoGlobali.LivelliVisibilita.Amministratori || (InfoGlobali.LivelloVisibilita != InfoGlobali.LivelliVisibilita.Amministratori
                                                                                                                                            && (TPComponenti.prenotazionidettaglio.prenotazioni.swNR == false || TPComponenti.prenotazionidettaglio.prenotazioni.swNR == null))

                                                    )).Select(TPComponenti => new
                                                    {
                                                        TPComponenti.prenotazionidettaglio.prenotazioni.Progressivo,
                                                        TPComponenti.prenotazionidettaglio.DataArrivo,
                                                        TPComponenti.prenotazionidettaglio.DataPartenza,
                                                        Addebiti = TPComponenti.prenotazionidettaglio.prenotazioniaddebiti.Where(y => y.articoli.htlTipoServizio == "A").OrderByDescending(x => x.DataInizio).Select(TAddebiti => new
                                                        {
                                                            Addebito = TAddebiti,
                                                            IdArticolo = TAddebiti.articoli.Id,
                                                            DescrizArticolo = TAddebiti.articoli.Descrizione
                                                        }),
                                                    });
            foreach (var item in Tres)
            {
                DateTime datafine = item.DataPartenza;
                DateTime datafineprecedente = datafine.AddDays(-1);
                // Walking newest first, a charge with no DataFine ends the day before the next
                // later charge starts, and the newest ends the day before departure. For example,
                // arrival on the 1st, departure on the 10th, open charges from the 1st and 5th:
                // the 5th ends on the 9th and the 1st on the 4th.
                foreach (var itema in item.Addebiti.OrderByDescending(o=>o.Addebito.DataInizio))
                {
                    if (itema.Addebito.DataFine == null)
                        itema.Addebito.DataFine = datafineprecedente;
                    datafine = itema.Addebito.DataInizio;
                    datafineprecedente = datafine.AddDays(-1);
                }

                foreach (var itema in item.Addebiti)
                {
                    DateTime giorno = itema.Addebito.DataInizio;
                    // Walks each charge day by day from DataInizio to DataFine, inclusive of both
                    // ends.
                    while (giorno <= itema.Addebito.DataFine)
                    {
                        // The two bounds match only datafiltro itself, so each guest adds at most
                        // one count per charge period covering that day.
                        if (giorno >=datafiltro && giorno <= datafiltro)
                        {
                            // Rows are matched on IdServizio, so a service found again for another
                            // guest increments the same row rather than adding a new one.
                            StampaReparti i = listareparti.FirstOrDefault(z => z.IdServizio == itema.Addebito.IdServizio);
                            if (i == null)
                            {
                                i = new StampaReparti();
                                i.IdServizio = itema.Addebito.IdServizio;
                                i.Livello = 2;
                                // A new service row sits one level below the reference department
                                // row, or at level 2 when that row is not in the list; licence 862
                                // adds one more level.
                                var rifer = listareparti.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                                if (rifer != null)
                                    i.Livello = rifer.Livello + 1;
                                if (InfoGlobali.LicenzaUso == "862")
                                    i.Livello =(short)( i.Livello + 1);
                                // Indentation grows by three characters per level: livello 1 gives
                                // " - ", and livello 2 pads to width 6, giving four spaces, a dash
                                // and a space.
                                var str = " - ".PadLeft(3 + ((livello - 1) * 3)); 
                                if (InfoGlobali.LicenzaUso == "862")
                                    str = "   " + str;
                                // The article code comes from the cached listaservizi, so a
                                // service missing from that cache makes First throw.
                                i.DescrizioneReparto = str + listaservizi.First(x => x.Id == itema.IdArticolo).Codice + " " + itema.DescrizArticolo;
                                listareparti.Add(i);
                            }
                            i.Presenze++;
                        }
                        giorno = giorno.AddDays(1);
                    }
                }
            }
            // Every row with a non-zero IdServizio gets its guest count appended, such as "
            // (12pax)", including service rows already in the list before this call.
            foreach (var itemr in listareparti.Where(z=>z.IdServizio !=0))
            {
                itemr.DescrizioneReparto = itemr.DescrizioneReparto + " (" + itemr.Presenze.ToString() + "pax)";
            }
            }
        }

        /// <summary>
        /// Returns the log entries for table "addebiti" written during the calendar day of
        /// DataFiltro, newest first.
        /// </summary>
        internal ObservableCollection<Logoperazioni> CaricaLog(DateTime DataFiltro)
        {
            // Dropping the time part makes the range run from midnight to the next midnight,
            // whatever time DataFiltro carries.
            DateTime datini = new DateTime(DataFiltro.Year, DataFiltro.Month, DataFiltro.Day);
            DateTime datfin = datini.AddDays(1);
            ObservableCollection<Logoperazioni> ritorno = new ObservableCollection<Logoperazioni>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.logoperazioni.Where(x => x.DataOra>=datini && x.DataOra <datfin && x.Tabella =="addebiti"))
                {
                    Logoperazioni ritorno1 = new Logoperazioni();
                    GestioneDB.CopiaProprieta(item, ritorno1);
                    ritorno.Add(ritorno1);
                }

            }
            ObservableCollection<Logoperazioni> ritornoordinato = new ObservableCollection<Logoperazioni>(ritorno.OrderByDescending(o => o.DataOra).ToList());
            return ritornoordinato;
        }

        /// <summary>
        /// Like CaricaAddebiti, but covers a date range that includes both datainizio and datafine,
        /// and also sets a VAT rate on each charge.
        /// </summary>
        internal ObservableCollection<Addebiti> CaricaAddebitiReparti(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var Tadd = BRIRAFEN.addebiti.Where(Tadd => Tadd.DataAddebito <= datafine && Tadd.DataAddebito >= datainizio && ((Tadd.IdPrenotazioniComponenti == null || Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null || (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != null && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == true))))
                                                .Select(x => new
                                                {
                                                    addebito = x,
                                                    servizio = x.articoli,
                                                    codiceiva = x.articoli.codiciiva,
                                                    idstruttura = x.prenotazionicomponenti != null && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null ? idstruttura : x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva,
                                                    canalegpa = x.gestionepuntiaddebito != null && x.gestionepuntiaddebito.canali != null ? x.gestionepuntiaddebito.canali : null,
                                                    idcanaleea = x.prenotazionicomponenti != null && x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA" ? x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdCanale : (int?)null,
                                                    swesclusione = x.IdCassa != null && x.cassa.Sezionale == 9 ? true : false,
                                                    stato = x.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato
                                                });
                if (idstruttura != 0)
                    Tadd = Tadd.Where(x => x.idstruttura == idstruttura);
                if (InfoGlobali.LivelloVisibilita != InfoGlobali.LivelliVisibilita.Amministratori)
                {
                    Tadd = Tadd.Where(x => x.swesclusione != true);
                }
                ObservableCollection<Addebiti> ritorno = new ObservableCollection<Addebiti>();
                foreach (var item in Tadd)
                {
                    Addebiti ritorno1 = new Addebiti();
                    GestioneDB.CopiaProprieta(item.addebito, ritorno1);
                    ritorno1.Servizio = new Servizi();
                    ritorno1.Servizio.Id = item.servizio.Id;
                    ritorno1.Servizio.Descrizione = item.servizio.Descrizione;
                    ritorno1.Servizio.htlTipoServizio = item.servizio.htlTipoServizio;
                    // VAT defaults to 10 unless the article opts out of the hotel-services VAT
                    // code and has bridator own code.
                    ritorno1.AliquotaIVA = 10; ;
                    if (item.servizio.swCodiceIvaServiziAlberghieri== false && item.codiceiva != null)
                        ritorno1.AliquotaIVA = FunzioniNumeriche.ToDecimal(item.codiceiva.Aliquota);
                    // With licence 862, unlike CaricaAddebiti, only the charge's own reservation
                    // state picks channel 14 or 13; the cash document's reservation is not read.
                    if (item.canalegpa != null )
                        ritorno1.CanaleAddebito = item.canalegpa.Id;
                    if (InfoGlobali.LicenzaUso == "862" && ritorno1.CanaleAddebito == null)
                    {
                        if (item.stato == "EA")
                            ritorno1.CanaleAddebito = 14;
                        else
                            ritorno1.CanaleAddebito = 13;
                    }
                    ritorno.Add(ritorno1);
                }
                return new ObservableCollection<Addebiti>(ritorno);
            }
        }

        /// <summary>
        /// Returns the budget rows of one structure for one year, copied entity by entity.
        /// </summary>
        internal ObservableCollection<Budgethotel> CaricaBudget(int idstruttura, int anno)
        {
            ObservableCollection<Budgethotel> ritorno = new ObservableCollection<Budgethotel>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.budgethotel.Where(x => x.IdStrutturaRicettiva == idstruttura && x.Anno == anno))
                {
                    Budgethotel ritorno1 = new Budgethotel();
                    GestioneDB.CopiaProprieta(item, ritorno1);
                    ritorno.Add(ritorno1);
                }

            }
            return ritorno;
        }


        /// <summary>
        /// Builds one summary row per charge card, in descending order of Codice. Cards of Tipo "A"
        /// get the room they hold on DataFiltro, and the rest get charge and payment totals split
        /// into before and on that day.
        /// </summary>
        internal ObservableCollection<CarteAddebito> CaricaCarteAddebito(DateTime DataFiltro)
        {
            ObservableCollection<CarteAddebito> ritorno = new ObservableCollection<CarteAddebito>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Every card is loaded with all bridator charges and room assignments; filtering by
                // date happens in memory.
                var Tcar = BRIRAFEN.carteaddebito.Select(Tcarta =>
                                                          new
                                                          {
                                                              carta = Tcarta,
                                                              prenotazioneDescrizione = Tcarta.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Descrizione,
                                                              addebiti = Tcarta.prenotazionicomponenti.addebiti.Select(Tadd => new
                                                              {
                                                                  addebitoDataAddebito = Tadd.DataAddebito,
                                                                  cassaDataDocumento = Tadd.cassa == null ? new DateTime() : Tadd.cassa.DataDocumento,
                                                                  valore = Tadd.Quantita * (Tadd.Valore - Tadd.Sconto),
                                                              }),
                                                              camere = Tcarta.prenotazionicomponenti.prenotazionicomponentirisorse.Select(Tcam => new
                                                              {
                                                                  prerisorseDataInizio = Tcam.prenotazionirisorse.DataInizio,
                                                                  prerisorseDataFine = Tcam.prenotazionirisorse.DataFine,
                                                                  risorsaCodice = Tcam.prenotazionirisorse.risorse.Codice,
                                                              })
                                                          }
                                                          );
                foreach (var item in Tcar)
                {
                    CarteAddebito ritorno1 = new CarteAddebito();
                    ritorno1.Codice = item.carta.Codice;
                    ritorno1.Tipo = item.carta.TipoUtilizzatore;
                    ritorno1.Descrizione = item.prenotazioneDescrizione;
                    ritorno1.DataInizio = item.carta.DataInizio;
                    ritorno1.DataFine = item.carta.DataFine;
                    if (ritorno1.Tipo != "A")
                    {
                        // The charge date decides whether a charge counts as earlier or today.
                        // Payments use the cash document's date instead, so a charge from
                        // yesterday paid today adds to AddebitiPrecedenti and IncassiOdierni.
                        ritorno1.AddebitiPrecedenti = item.addebiti.Where(d => d.addebitoDataAddebito < DataFiltro).Sum(x => x.valore);
                        ritorno1.AddebitiOdierni = item.addebiti.Where(d => d.addebitoDataAddebito == DataFiltro).Sum(x => x.valore);
                        ritorno1.TotaleAddebiti = ritorno1.AddebitiPrecedenti + ritorno1.AddebitiOdierni;
                        ritorno1.IncassiPrecedenti = item.addebiti.Where(d => d.cassaDataDocumento != new DateTime() && d.cassaDataDocumento < DataFiltro).Sum(x => x.valore);
                        ritorno1.IncassiOdierni = item.addebiti.Where(d => d.cassaDataDocumento != new DateTime() && d.cassaDataDocumento == DataFiltro).Sum(x => x.valore);
                        ritorno1.TotaleIncassi = ritorno1.IncassiPrecedenti + ritorno1.IncassiOdierni;
                        // Residuo is all charges minus all payments. For example, 300 charged and
                        // 200 collected leaves 100.
                        ritorno1.Residuo = ritorno1.TotaleAddebiti - ritorno1.TotaleIncassi;
                    }
                    else
                    {
                        // Takes the first room assignment whose period includes DataFiltro; none
                        // leaves Camera unset.
                        var x = item.camere.FirstOrDefault(x => x.prerisorseDataInizio <= DataFiltro && x.prerisorseDataFine >= DataFiltro);
                        if (x != null)
                            ritorno1.Camera = x.risorsaCodice;
                    }
                    //Verifico se stampare la riga
                    if (ritorno1.Residuo != 0 || ritorno1.AddebitiOdierni != 0 || ritorno1.IncassiOdierni != 0 || (item.carta.DataInizio <= DataFiltro && item.carta.DataFine >= DataFiltro))
                        ritorno.Add(ritorno1);
                }
            }
            ObservableCollection<CarteAddebito> ritornoordinato = new ObservableCollection<CarteAddebito>(ritorno.OrderByDescending(o => o.Codice).ToList());
            return ritornoordinato;
        }
        /// <summary>
        /// Returns true when any closure period of the structure includes giorno, inclusive of both
        /// ends.
        /// </summary>
        private bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool ritorno = false;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var datchi = BRIRAFEN.strutturericettivechiusure.Include("strutturericettive").FirstOrDefault(w => w.IdStrutturaRicettiva == idstruttura && w.DataInizio <= giorno && w.DataFine >= giorno);
                if (datchi != null)
                    ritorno = true;
            }
            return ritorno;
        }
    }

}
