/*
 * Loads reference lists for a period summary and then answers period queries over charges,
 * cash-document lines, board-plan presences, occupancy and point-of-charge covers. The constructor
 * reads departments, services with their quotas, and goods groups once, and caches them in fields.
 * It also fixes idsoggiorno, which CaricaOccupazione and CaricaPresenzeArrangiamento depend on.
 * Each query method opens its own LibreriaDBContext, projects entity rows, copies them into Model
 * objects through CopiaProprieta, and returns a collection. InfoGlobali.LivelloVisibilita and
 * InfoGlobali.LicenzaUso change the filters: only visibility level 9 sees cash documents of
 * Sezionale 9.
 */
using System;
using System.Linq;
using System.Security.Principal;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace RiepilogoPeriodo.DataAccess
{
    public class RiepilogoPeriodoProvider
    {
        /// <summary>
        /// Cached lists filled only by the constructor. The Carica getters return these same
        /// instances, so changes a caller makes to them are seen by every later caller and by
        /// CaricaPresenzeArrangiamento, which reads listaservizi.
        /// </summary>
        ObservableCollection<Model.Reparti> listareparti;
        ObservableCollection<Model.Servizi> listaservizi;
        ObservableCollection<Model.Gruppimerce> listagruppimerce;
        /// <summary>
        /// Starts at 1 and is replaced in the constructor by the Id of the first department whose
        /// TipoProduzione is 1.
        /// </summary>
        int idsoggiorno = 1;
        /// <summary>
        /// Runs three reads on one context when the object is created. It throws if no department
        /// has TipoProduzione 1, because First is used at the end.
        /// </summary>
        public RiepilogoPeriodoProvider()
        {
            listareparti = new ObservableCollection<Model.Reparti>();
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                foreach (var ritem in db1.reparti)
                {
                    var pagamenti = new Model.Reparti();
                    Libreria.GestioneDB.CopiaProprieta(ritem, pagamenti);
                    listareparti.Add(pagamenti);
                }

                // Replaces the collection with a copy sorted by Descrizione. Services and goods
                // groups keep the order the database returns them in.
                listareparti = new ObservableCollection<Model.Reparti>(listareparti.OrderBy(o => o.Descrizione));

                listaservizi = new ObservableCollection<Model.Servizi>();
                // Include loads each article's serviziquote with the article, so the inner loop
                // reads quotas already in memory.
                var listaarticoli = db1.articoli.Include("serviziquote");
                foreach (var ritem in listaarticoli)
                {
                    var pagamenti = new Model.Servizi();
                    Libreria.GestioneDB.CopiaProprieta(ritem, pagamenti);
                    listaservizi.Add(pagamenti);
                    pagamenti.ListaQuote = new ObservableCollection<Model.Serviziquote>();
                    foreach (var itemq in ritem.serviziquote)
                    {
                        var pagamentiquote = new Model.Serviziquote();
                        Libreria.GestioneDB.CopiaProprieta(itemq, pagamentiquote);
                        pagamenti.ListaQuote.Add(pagamentiquote);
                    }
                }

                listagruppimerce = new ObservableCollection<Model.Gruppimerce>();
                foreach (var ritem in db1.gruppimerce)
                {
                    var pagamenti = new Model.Gruppimerce();
                    Libreria.GestioneDB.CopiaProprieta(ritem, pagamenti);
                    listagruppimerce.Add(pagamenti);
                }
            }
            // Done after the using block, on the cached copies. First throws
            // InvalidOperationException when no department matches.
            idsoggiorno = listareparti.First(x => x.TipoProduzione == 1).Id;
        }
        /// <summary>
        /// Returns the cached instance and does not query the database again.
        /// </summary>
        internal ObservableCollection<Model.Servizi> CaricaServizi()
        {
            return listaservizi;
        }
        internal ObservableCollection<Model.Reparti> CaricaReparti()
        {
            return listareparti;
        }
        internal ObservableCollection<Model.Gruppimerce> CaricaGruppiMerce()
        {
            return listagruppimerce;
        }
        /// <summary>
        /// Queries the database on every call and keeps only channels whose Tipo is "R". The return
        /// inside the using still disposes the context.
        /// </summary>
        internal ObservableCollection<Model.Canali> CaricaCanali()
        {
            var listareparti = new ObservableCollection<Model.Canali>();
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                foreach (var ritem in db1.canali.Where(x => x.Tipo == "R"))
                {
                    var pagamenti = new Model.Canali();
                    Libreria.GestioneDB.CopiaProprieta(ritem, pagamenti);
                    listareparti.Add(pagamenti);
                }
                return listareparti;
            }
        }
        /// <summary>
        /// Reads every accommodation property on each call, with no filter.
        /// </summary>
        internal ObservableCollection<Model.Strutturericettive> CaricaStrutture()
        {
            var listareparti = new ObservableCollection<Model.Strutturericettive>();
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                foreach (var ritem in db1.strutturericettive)
                {
                    var pagamenti = new Model.Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(ritem, pagamenti);
                    listareparti.Add(pagamenti);
                }
            }
            return listareparti;
        }
        /// <summary>
        /// Loads the charges dated between datainizio and datafine, both included. Only charges
        /// linked to a booking component count, and bookings flagged swEscludiProduzione are left
        /// out. Each charge can optionally be reduced by bridator VAT and, for board plan services, by
        /// the agency commission.
        /// </summary>
        internal ObservableCollection<Model.Addebiti> CaricaAddebiti(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<Model.Reparti> repartifiltro, bool swscorporoivaaddebiti, bool swscorporocommissioni)
        {
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                // First throws if obvitix is empty. The row supplies the VAT code used for hotel
                // services when swCodiceIvaServiziAlberghieri is set.
                var obvitix = db1.obvitix.First();
                // Raises the command timeout to 300 seconds, because this query joins charges
                // through bookings, articles and cash documents.
                db1.Database.SetCommandTimeout(300);
                var listatmp = new ObservableCollection<Model.Addebiti>();
                // Both date bounds are inclusive. The projected idstruttura falls back to the
                // requested id when the booking has no property, so such charges pass the filter
                // below.
                var query1 = (from Tadd in db1.addebiti
                              where Tadd.DataAddebito >= datainizio && Tadd.DataAddebito <= datafine &&
                              (Tadd.IdPrenotazioniComponenti != null && (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null ||
                              Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true))
                              select new
                              {
                                  addebito = Tadd,
                                  tipoproduzione = Tadd.reparti.TipoProduzione,
                                  codiva = Tadd.articoli.codiciiva,
                                  swivaalb = Tadd.articoli.swCodiceIvaServiziAlberghieri,
                                  servizio = Tadd.articoli,
                                  idstruttura = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null ? idstruttura :
                                                Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva,
                                  canalegpa = (Tadd.gestionepuntiaddebito != null && Tadd.gestionepuntiaddebito.canali != null) ? Tadd.gestionepuntiaddebito.canali : null,
                                  idcanaleea = Tadd.prenotazionicomponenti != null && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA" ?
                                    Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdCanale : (int?)null,
                                  gruppomerce = Tadd.articoli.gruppimerce,
                                  cassa = Tadd.cassa,
                                  prenotazione = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni,
                                  statocassa = Tadd.cassa.prenotazioni.Stato,
                                  clifor = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.clifor,
                                  arrangiamenti = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioniaddebiti.Where(x =>
                                  x.articoli.htlTipoServizio == "A").Select(x => new { articolo = x.articoli })
                              });
                // An id of 0 means all properties. Otherwise charges are kept when their booking's
                // property matches or the booking has none.
                if (idstruttura != 0)
                    query1 = query1.Where(x => x.idstruttura == idstruttura);
                // Below visibility level 9, charges on a cash document of Sezionale 9 are hidden.
                // Charges with no cash document are always kept.
                if (InfoGlobali.LivelloVisibilita != 9)
                    query1 = query1.Where(x => x.cassa == null || x.cassa.Sezionale != 9);

                // A single department is filtered in SQL. Two or more are checked in memory below.
                // An empty filter lets every department through.
                if (repartifiltro.Count() == 1)
                {
                    int idreparto = repartifiltro[0].Id;
                    query1 = query1.Where(x => x.addebito.IdReparto == idreparto);
                }

                foreach (var item in query1.ToList())
                {
                    // Count below 2 accepts everything, because the single-department case was
                    // already narrowed in SQL and the empty case means no filter.
                    if (repartifiltro.Count() < 2 || repartifiltro.FirstOrDefault(x => x.Id == item.addebito.IdReparto) != null)
                    {
                        var rec = new Model.Addebiti();
                        Libreria.GestioneDB.CopiaProprieta(item.addebito, rec);
                        rec.Servizio = new Model.Servizi();
                        rec.Servizio.Id = item.servizio.Id;
                        rec.Servizio.Descrizione = item.servizio.Descrizione;
                        rec.Servizio.htlTipoServizio = item.servizio.htlTipoServizio;
                        // Channel precedence: the point of charge's channel comes first. Failing
                        // that, for TipoProduzione 7 the first board-plan service on the booking
                        // line decides: 9991 when it has lunch or dinner room incidence, 9992
                        // otherwise, and 9993 when there is no board plan.
                        if (item.canalegpa != null)
                            rec.CanaleAddebito = item.canalegpa.Id;
                        else if (item.tipoproduzione == 7)
                        {
                            // The board-plan query has no ordering, so with several board plans
                            // the one used is whichever is returned first.
                            var arr = item.arrangiamenti.FirstOrDefault();
                            if (arr != null)
                            {
                                if (arr.articolo.htlswIncidenzaSalaLunch == true || arr.articolo.htlswIncidenzaSalaDinner == true)
                                    rec.CanaleAddebito = 9991;
                                else
                                    rec.CanaleAddebito = 9992;
                            }
                            else
                            {
                                rec.CanaleAddebito = 9993;
                            }
                        }
                        // For licence "862", a charge still without a channel gets 14 or 13. The
                        // cash document's state replaces the booking's only when the booking is
                        // "EA" and the cash state is non-empty. For example, booking "EA" with
                        // cash state "CO" gives "CO" and so channel 13.
                        if (InfoGlobali.LicenzaUso == "862" && rec.CanaleAddebito == null)
                        {
                            string statoCassa = item.prenotazione.Stato;
                            if (!string.IsNullOrEmpty(item.statocassa) && statoCassa == "EA")
                                statoCassa = item.statocassa;

                            if (statoCassa == "EA")
                                rec.CanaleAddebito = 14;
                            else
                                rec.CanaleAddebito = 13;
                        }
                        // The goods group is copied only when the article has one; otherwise
                        // rec.GruppoMerce stays as CopiaProprieta left it.
                        if (item.gruppomerce != null)
                        {
                            rec.GruppoMerce = new Model.Gruppimerce();
                            Libreria.GestioneDB.CopiaProprieta(item.gruppomerce, rec.GruppoMerce);
                        }

                        // The VAT code comes from the article's own code. It is replaced by
                        // obvitix.CodiceIvaServiziAlberghieri when the article is flagged for
                        // hotel services. With no code, the value is left untouched.
                        if (swscorporoivaaddebiti)
                        {
                            string codiva = null;
                            if (item.codiva != null)
                                codiva = item.codiva.Codice;
                            if (item.swivaalb == true)
                                codiva = obvitix.CodiceIvaServiziAlberghieri;
                            if (!string.IsNullOrEmpty(codiva))
                            {
                                // Folds the discount into Valore and zeroes Sconto, so the tax is
                                // computed on the net amount and the record no longer carries a
                                // separate discount.
                                rec.Valore -= rec.Sconto;
                                rec.Sconto = 0;
                                var imposta = Libreria.Varie.CalcoloImposta(rec.Valore, codiva, true);
                                // The tax from CalcoloImposta is rounded to 2 decimals before it
                                // is subtracted, so Valore changes by at most cents of rounding
                                // compared with the unrounded tax.
                                var tmp = rec.Valore - Libreria.FunzioniNumeriche.Arrotonda(imposta,2);
                                rec.Valore = tmp;
                            }
                        }
                        // The commission applies only to board-plan services ("A") with a
                        // customer, and when the booking or the customer has a commission. Because
                        // it runs after the VAT step, it is taken from the already reduced Valore
                        // when both flags are set.
                        if (swscorporocommissioni && item.servizio.htlTipoServizio == "A" && item.clifor != null &&
                            (item.prenotazione.Commissione != null || item.clifor.htlCommissione != null))
                        {
                            // The customer's percentage is the default. A non-null, non-zero
                            // booking commission overrides it.
                            decimal percentualecommissione = item.clifor.htlCommissione.ToDecimal();
                            if (!item.prenotazione.Commissione.IsNullOrZero())
                                percentualecommissione = item.prenotazione.Commissione.ToDecimal();

                            if (percentualecommissione != 0)
                            {
                                // Worked example: Valore 200 and 15 percent give 30.00 after
                                // rounding to 2 decimals, leaving Valore 170.
                                decimal impocommissione = (rec.Valore * percentualecommissione) / 100;
                                impocommissione = Libreria.FunzioniNumeriche.Arrotonda(impocommissione, 2);
                                rec.Valore -= impocommissione;
                            }
                        }

                        listatmp.Add(rec);
                    }
                }

                // Returns a new collection built from listatmp instead of listatmp itself.
                return new ObservableCollection<Model.Addebiti>(listatmp);
            }
        }

        /// <summary>
        /// Works from cash-document lines instead of charges. It keeps lines with both a service
        /// and a department, a document date inside the inclusive range, no deferred flag and no
        /// unpaid receipt amount. It returns one record per line, with the unit value net of VAT
        /// and a total.
        /// </summary>
        internal ObservableCollection<Model.Addebiti> CaricaFatturatoScorporo(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<Model.Reparti> repartifiltro, bool swscorporocommissioni)
        {
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                db1.Database.SetCommandTimeout(300);
                var listatmp = new ObservableCollection<Model.Addebiti>();
                var query1 = (from Tadd in db1.cassadettaglio
                              where Tadd.IdServizi != null && Tadd.IdReparto != null &&
                              (Tadd.cassa.DataDocumento >= datainizio && Tadd.cassa.DataDocumento <= datafine) &&
                              (Tadd.cassa.swDifferito == null || Tadd.cassa.swDifferito == false) &&
                              (Tadd.cassa.CorrispettivoNonPagato == null || (Tadd.cassa.CorrispettivoNonPagato == 0))
                              select new
                              {
                                  addebito = Tadd,
                                  servizio = Tadd.articoli,
                                  idstruttura = Tadd.cassa.IdStrutturaRicettiva,
                                  swesclusione = Tadd.cassa.Sezionale == 9 ? true : false,
                                  codiva = Tadd.codiciiva,
                                  tipodocumento = Tadd.cassa.TipoDocumento
                              });
                // 0 means all properties. Unlike CaricaAddebiti, a document with no property does
                // not match a specific id.
                if (idstruttura != 0)
                    query1 = query1.Where(x => x.idstruttura == idstruttura);
                // Below visibility level 9, lines of Sezionale 9 documents are excluded.
                if (InfoGlobali.LivelloVisibilita != 9)
                    query1 = query1.Where(x => x.swesclusione != true);
                // For licence "1023", only documents of type "RF" are counted.
                if (InfoGlobali.LicenzaUso == "1023")
                    query1 = query1.Where(x => x.tipodocumento == "RF");

                if (repartifiltro.Count() == 1)
                {
                    int idreparto = repartifiltro[0].Id;
                    query1 = query1.Where(x => x.addebito.IdReparto == idreparto);
                }

                foreach (var item in query1.ToList())
                {
                    if (repartifiltro.Count() < 2 || repartifiltro.FirstOrDefault(x => x.Id == item.addebito.IdReparto) != null)
                    {
                        // Lines with a null or zero unit value are skipped entirely, so they add
                        // neither quantity nor value.
                        if(!Libreria.FunzioniNumeriche.IsNullOrZero(item.addebito.ValoreUnitario))
                        {
                            var rec = new Model.Addebiti();
                            rec.IdReparto = item.addebito.IdReparto.Value;
                            rec.IdServizi = item.addebito.IdServizi.Value;
                            // A null or zero quantity counts as 1.
                            rec.Quantita = item.addebito.Quantita.ToDecimal();
                            if (rec.Quantita == 0)
                                rec.Quantita = 1;
                            // Board-plan lines are multiplied by the number of guests. For
                            // example, Quantita 3 with NumeroOspiti 2 gives 6.
                            if (!item.addebito.NumeroOspiti.IsNullOrZero() && item.servizio.htlTipoServizio == "A")
                                rec.Quantita = rec.Quantita * item.addebito.NumeroOspiti.Value;
                            rec.Valore = item.addebito.ValoreUnitario.Value;
                            // Documents of type "NC" contribute a negative unit value, so they
                            // reduce the totals.
                            if (item.tipodocumento == "NC")
                                rec.Valore = rec.Valore * -1;
                            if (!FunzioniNumeriche.IsNullOrZero(item.codiva.Aliquota))
                            {
                                // Takes VAT out of the unit value, rounded to cents. For example,
                                // ValoreUnitario 110 at Aliquota 10 gives temp 1.10, then 110 /
                                // 1.10 * 100 = 10000 rounded to 0 decimals, then divided by 100
                                // gives 100.00.
                                var temp = item.codiva.Aliquota.Value / 100 + 1;
                                var val = FunzioniNumeriche.Arrotonda(rec.Valore / temp * 100, 0) / 100;
                                rec.Valore = val;
                            }
                            // Totale uses the net unit value after the sign change, so "NC" lines
                            // give negative totals.
                            rec.Totale = rec.Quantita * rec.Valore;
                            rec.Servizio = new Model.Servizi();
                            rec.Servizio.Id = item.servizio.Id;
                            rec.Servizio.Descrizione = item.servizio.Descrizione;
                            rec.Servizio.htlTipoServizio = item.servizio.htlTipoServizio;
                            listatmp.Add(rec);
                        }
                    }
                }

                return new ObservableCollection<Model.Addebiti>(listatmp);
            }
        }

        /// <summary>
        /// Counts, per day and board-plan service, the guests present in one property. Stays
        /// overlap the period when arrival is on or before datafine and departure is after
        /// datainizio. Only components with swPresente set count, and bookings in states CA, CC and
        /// EA are excluded. Here idstruttura is matched exactly, so 0 matches only bookings stored
        /// with 0.
        /// </summary>
        internal ObservableCollection<Model.ScorporoArrangiamenti> ScorporoArrangiamenti(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            var listaritorno = new ObservableCollection<Model.ScorporoArrangiamenti>();
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                var query1 = (from TPComponenti in db1.prenotazionicomponenti
                              where TPComponenti.prenotazionidettaglio.DataArrivo <= datafine &&
                              TPComponenti.prenotazionidettaglio.DataPartenza > datainizio &&
                              TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura &&
                              TPComponenti.swPresente != null && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CA" &&
                              TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC" && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA"

                              select new
                              {
                                  // Board-plan charges are ordered newest start first, so the
                                  // FirstOrDefault below picks the latest board plan already
                                  // started on a given day.
                                  Dettaglio = TPComponenti.prenotazionidettaglio,
                                  Componente = TPComponenti,
                                  Addebiti = TPComponenti.prenotazionidettaglio.prenotazioniaddebiti.Where(z => z.articoli.htlTipoServizio == "A").OrderByDescending(x => x.DataInizio).ToList()
                              });

                foreach (var item in query1.ToList())
                {
                    // Clips the stay to the period. The last counted night is the day before
                    // departure. For example, with a period from the 1st to the 10th, arrival on
                    // the 8th and departure on the 12th count the 8th, 9th and 10th; departure on
                    // the 9th counts only the 8th.
                    DateTime inizio = datainizio;
                    if (inizio < item.Dettaglio.DataArrivo)
                        inizio = item.Dettaglio.DataArrivo;
                    DateTime fine = datafine;
                    if (fine >= item.Dettaglio.DataPartenza)
                        fine = item.Dettaglio.DataPartenza.AddDays(-1);
                    for (DateTime giorno = inizio; giorno <= fine; giorno = giorno.AddDays(1))
                    {
                        // Days before the earliest board plan starts have no match and are not
                        // counted.
                        var itema = item.Addebiti.FirstOrDefault(z => z.DataInizio <= giorno);
                        if (itema != null)
                        {
                            // Rows are keyed by day and board-plan service. Each component present
                            // that day adds one guest, so NumeroOspiti counts components.
                            var old = listaritorno.FirstOrDefault(x => x.Data == giorno && x.IdArrangiamento == itema.IdServizio);
                            if (old == null)
                            {
                                old = new Model.ScorporoArrangiamenti();
                                old.Data = giorno;
                                old.IdArrangiamento = itema.IdServizio;
                                listaritorno.Add(old);
                            }
                            old.NumeroOspiti++;
                        }
                    }
                }
            }
            return listaritorno;
        }

        /// <summary>
        /// Appends board-plan rows to the caller's listareparti and counts component-nights in
        /// them. It changes the passed collection in place and returns nothing. Outside visibility
        /// level 9, bookings flagged swNR are also excluded.
        /// </summary>
        public void CaricaPresenzeArrangiamento(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<Model.StampaReparti> listareparti)
        {
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                var query1 = (from TPComponenti in db1.prenotazionicomponenti
                              where TPComponenti.prenotazionidettaglio.DataArrivo <= datafine &&
                              TPComponenti.prenotazionidettaglio.DataPartenza > datainizio &&
                              TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura &&
                              TPComponenti.swPresente != null && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CA" &&
                              TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC" && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA" &&
                              ((Libreria.InfoGlobali.LivelloVisibilita == 9
                              || (Libreria.InfoGlobali.LivelloVisibilita != 9 &&
                                (TPComponenti.prenotazionidettaglio.prenotazioni.swNR == false || TPComponenti.prenotazionidettaglio.prenotazioni.swNR == null))))

                              select new
                              {
                                  Progressivo = TPComponenti.prenotazionidettaglio.prenotazioni.Progressivo,
                                  DataArrivo = TPComponenti.prenotazionidettaglio.DataArrivo,
                                  DataPartenza = TPComponenti.prenotazionidettaglio.DataPartenza,
                                  Addebiti = TPComponenti.prenotazionidettaglio.prenotazioniaddebiti.Where(z => z.articoli.htlTipoServizio == "A").OrderByDescending(x => x.DataInizio).Select(
                                  TAddebiti => new
                                  {
                                      Addebito = TAddebiti,
                                      IdArticolo = TAddebiti.articoli.Id,
                                      DescrizArticolo = TAddebiti.articoli.Descrizione
                                  })
                              });

                foreach (var item in query1.ToList())
                {
                    // The newest board plan ends on the night before departure. Each older one
                    // ends on the day before the next newer plan starts.
                    DateTime fine = item.DataPartenza;
                    fine = fine.AddDays(-1);
                    foreach (var recordaddebito in item.Addebiti.OrderByDescending(o => o.Addebito.DataInizio))
                    {
                        // Fills a missing DataFine on the loaded charge entity. This method does
                        // not save the context, so the value is only used for this count. For
                        // example, with departure on the 10th and plans starting on the 1st and
                        // 5th, the 5th gets the 9th and the 1st gets the 4th.
                        if (recordaddebito.Addebito.DataFine == null)
                            recordaddebito.Addebito.DataFine = fine;
                        DateTime giorno = recordaddebito.Addebito.DataInizio;
                        fine = giorno.AddDays(-1);

                        // Every night of the board plan's range is walked, but only nights inside
                        // the requested period are counted.
                        for (DateTime g1 = giorno; g1 <= recordaddebito.Addebito.DataFine; g1 = g1.AddDays(1))
                        {
                            if (g1 >= datainizio && g1 <= datafine)
                            {
                                // Rows are matched on IdServizio across all rows in the list,
                                // including rows the caller passed in.
                                var old = listareparti.FirstOrDefault(z => z.IdServizio == recordaddebito.Addebito.IdServizio);
                                if (old == null)
                                {
                                    old = new Model.StampaReparti();
                                    old.IdServizio = recordaddebito.IdArticolo;
                                    // A new row is placed one level below the accommodation
                                    // department's row, or at level 2 if that row is absent.
                                    // Licence "862" adds one more level.
                                    old.Livello = 2;
                                    var oldpass = listareparti.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                                    if (oldpass != null)
                                        old.Livello = oldpass.Livello + 1;
                                    if (InfoGlobali.LicenzaUso == "862")
                                        old.Livello = old.Livello + 1;
                                    // PadLeft sets the total width to 3 + (Livello - 1) * 3. For
                                    // Livello 3 that is 9, which is six spaces before " - ".
                                    string testot = " - ".PadLeft(3 + ((old.Livello - 1) * 3));
                                    // First throws if the service is missing from the cached
                                    // listaservizi, for example an article added after the
                                    // constructor ran.
                                    old.DescrizioneReparto = $"{testot}{listaservizi.First(x => x.Id == recordaddebito.IdArticolo).Codice} {recordaddebito.DescrizArticolo}";

                                    listareparti.Add(old);
                                }
                                old.Presenze++;
                            }
                        }
                    }
                }

                // Every row with a service gets bridator presence count appended, including rows that
                // were already in the list when it was passed in.
                foreach (var rec in listareparti.Where(z => z.IdServizio != 0))
                {
                    rec.DescrizioneReparto = $"{rec.DescrizioneReparto} ({rec.Presenze.ToString()}pax)";
                }
            }
        }

        /// <summary>
        /// Room-nights of the accommodation department a night of the period (closed days of the
        /// property skipped), those held by bookings in state CC (closed) and by the others but CA
        /// and EA (occupied), guest nights and arrivals.
        /// </summary>
        internal Model.DatiOccupazione CaricaOccupazione(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            // Delegates to the shared occupancy loader with the accommodation department id found
            // in the constructor. GiornoChiuso is passed as the closed-day test.
            return LibreriaHotel.Model.Occupazione.Carica<Model.DatiOccupazione>(idsoggiorno, idstruttura, datainizio, datafine, GiornoChiuso);
        }
        /// <summary>
        /// Returns true when any closure of the property covers the day, with both ends inclusive.
        /// Each call opens a new context and runs one query, so one query runs per day checked.
        /// </summary>
        bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool swtrovato = false;

            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                var chiusura = db1.strutturericettivechiusure.FirstOrDefault(x => x.IdStrutturaRicettiva == idstruttura &&
                x.DataInizio <= giorno && x.DataFine >= giorno);
                if (chiusura != null)
                    swtrovato = true;
            }

            return swtrovato;
        }

        internal ObservableCollection<Model.GPACoperti> CaricaGestionePuntiAddebito(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<Model.Reparti> repartifiltro)
        {
            using (LibreriaDBContext db1 = new LibreriaDBContext())
            {
                db1.Database.SetCommandTimeout(300);
                var totaleGP = new ObservableCollection<Model.GPACoperti>();
                // Moves the upper bound to 23:59 of datafine, so registrations made during the
                // last day count when datafine is a midnight date. A registration at 23:59:30 is
                // still left out.
                datafine = datafine.AddDays(1);
                datafine = datafine.AddMinutes(-1);
                var query1 = from TGP in db1.gestionepuntiaddebito.Include("addebiti")
                             where TGP.DataRegistrazione >= datainizio && TGP.DataRegistrazione <= datafine && TGP.Coperti != null
                             select new
                             {
                                 TGP = TGP,
                                 Id = TGP.Id,
                                 DataRegistrazione = TGP.DataRegistrazione,
                                 IdPuntiAddebito = TGP.IdPuntiAddebito,
                                 Coperti = TGP.Coperti,
                                 IdPrenotazioniComponenti = TGP.IdPrenotazioniComponenti,
                                 IdCassa = TGP.IdCassa,
                                 Stato = TGP.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato,
                                 StatoFp = TGP.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione,
                                 Sezionale = TGP.cassa != null ? TGP.cassa.Sezionale : 0,
                                 Addebiti = TGP.addebiti.Select(TAddebiti =>
                                    new
                                    {
                                        IdReparto = TAddebiti.IdReparto,
                                        IdGruppoMerceologico = TAddebiti.articoli.gruppimerce != null ? TAddebiti.articoli.gruppimerce.Id : 0,
                                        swFoodGruppoMerceologico = TAddebiti.articoli.gruppimerce != null ? TAddebiti.articoli.gruppimerce.swFood : default(bool?)
                                    })
                             };
                // Keeps only points of charge with at least one charge, so reading the first
                // charge below always finds one.
                query1 = query1.Where(z => z.TGP.addebiti.Count() > 0);
                // Below visibility level 9, points whose cash document has Sezionale 9 are
                // excluded. A point with no cash document is projected as Sezionale 0 and kept.
                if (InfoGlobali.LivelloVisibilita != 9)
                    query1 = query1.Where(z => z.Sezionale != 9);

                foreach (var record in query1.ToList())
                {
                    // A record is kept only when bridator first charge's department is in
                    // repartifiltro, so an empty filter returns nothing. This differs from the
                    // other methods, where an empty filter lets everything through.
                    if (repartifiltro.FirstOrDefault(x => x.Id == record.Addebiti.FirstOrDefault().IdReparto) != null)
                    {
                        // Drops the time part, so covers are totalled per calendar day.
                        DateTime dataregistazione = new DateTime(record.DataRegistrazione.Year, record.DataRegistrazione.Month, record.DataRegistrazione.Day);
                        var old = totaleGP.FirstOrDefault(z => z.DataRegistrazione == dataregistazione);
                        if (old == null)
                        {
                            old = new Model.GPACoperti();
                            old.DataRegistrazione = dataregistazione;
                            old.Coperti = 0;
                            totaleGP.Add(old);
                        }
                        // Coperti is non-null here because the query kept only records with
                        // Coperti set.
                        old.Coperti += record.Coperti.Value;
                    }

                }
                return totaleGP;
            }
        }
    }
}
