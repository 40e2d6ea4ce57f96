/*
 * Computes the commissions owed to an agent and its sub-agents on a warehouse movement and, unless
 * only per-row detail is wanted, writes them to the database. clcProvvigioni loads the stored
 * commission rows for the movement and resets them. It then passes the movement's article rows to
 * CalcoloProvvigioni, which tries the agent's rules from the most specific key set to the most
 * general and lets CalcoloProvvigione apply the first rule that matches. Totals build up in the
 * static ProvvigioneCorrente, and rules are read from the static AgenteCorrente, so clcProvvigioni
 * must set both before the calculation runs. Sub-agent rows are then derived from the agent's
 * totals, rows with a zero value are dropped, and AggiornaProvvigioni inserts, updates or deletes
 * stored rows to match.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.DataAccess;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace LibreriaMagazzino
{
    public static partial class Provvigioni
    {
        /// <summary>
        /// The agent's row for the current clcProvvigioni call; CalcoloProvvigione adds each
        /// matched article row's base and commission into it.
        /// </summary>
        public static LibreriaMagazzino.Model.Provvigioni ProvvigioneCorrente = new LibreriaMagazzino.Model.Provvigioni();
        /// <summary>
        /// Replaced by a new collection at the start of clcProvvigioni and again after filtering,
        /// so a reference taken earlier does not see later results.
        /// </summary>
        public static ObservableCollection<LibreriaMagazzino.Model.Provvigioni> ListaProvvigioni = new ObservableCollection<LibreriaMagazzino.Model.Provvigioni>();
        /// <summary>
        /// The agent whose rules CalcoloProvvigione searches; set by each clcProvvigioni call.
        /// </summary>
        public static Agenti AgenteCorrente = new Agenti();

        /// <summary>
        /// Returns an empty list when the movement is suspended, when no agent in ListaAgenti has
        /// idagente, or when its TipoAgente is "A". With swdettaglio true it also fills per-row
        /// amounts on the movement's article rows and saves nothing.
        /// </summary>
        public static ObservableCollection<LibreriaMagazzino.Model.Provvigioni> clcProvvigioni(Movimentimagazzino movimento, ObservableCollection<Agenti> ListaAgenti, Int32? idagente, bool swdettaglio)
        {
            ListaProvvigioni = new ObservableCollection<LibreriaMagazzino.Model.Provvigioni>();
            // Returns before anything is read or saved.
            if (movimento.swSospeso == true)
                return ListaProvvigioni;
            AgenteCorrente = ListaAgenti.FirstOrDefault(x => x.Id == idagente);

            if (AgenteCorrente == null || AgenteCorrente.TipoAgente == "A" )
                return ListaProvvigioni;

            // Rows stored for other agents are loaded too; they are zeroed below, filtered out at
            // the end, and deleted on save because their agent is no longer in the list.
            ListaProvvigioni = GetProvvigioni(movimento.Id);
            var swblocco = false;
            foreach (var itemp in ListaProvvigioni)
            {
                // A row with swCalcoloBloccato keeps its values, and one such row stops the whole
                // recalculation.
                if (itemp.swCalcoloBloccato == true)
                {
                    swblocco = true;
                    continue;
                }
                itemp.Imponibile = 0;
                itemp.ImportoProvvigioni = 0;
            }
            // Per-row amounts are cleared before the blocked check, so a blocked movement ends
            // with no per-row detail.
            foreach(var itema in movimento.ListaMovimentiArticoli.Where(x => !FunzioniNumeriche.IsNullOrZero(x.IdArticolo)))
            {
                itema.ImportoProvvigione = null;
            }

            // The list is returned as loaded, with the unblocked rows already zeroed in memory,
            // and nothing is saved.
            if (swblocco) return ListaProvvigioni;

            // Reusing the agent's stored row keeps its Id, so AggiornaProvvigioni updates that row
            // instead of inserting a new one.
            ProvvigioneCorrente = ListaProvvigioni.FirstOrDefault(x => x.IdAgente == idagente);
            if (ProvvigioneCorrente == null)
                {
                    ProvvigioneCorrente = new LibreriaMagazzino.Model.Provvigioni();
                    ProvvigioneCorrente.Idmovimentimagazzino = movimento.Id;
                    ProvvigioneCorrente.IdAgente = (int)idagente;
                    ProvvigioneCorrente.RagionprineVane = AgenteCorrente.RagionprineVane;
                    ListaProvvigioni.Add(ProvvigioneCorrente);
                }
            // Fills ProvvigioneCorrente.Imponibile and ImportoProvvigioni from the article rows.
            CalcoloProvvigioni(movimento, idagente, swdettaglio);

            // With no base or no commission the agent's row is dropped, and its sub-agents get
            // nothing either.
            if (ProvvigioneCorrente.Imponibile == 0 || ProvvigioneCorrente.ImportoProvvigioni == 0)
                ListaProvvigioni.Remove(ProvvigioneCorrente);
            else
            {
                foreach (var items in AgenteCorrente.SubAgenti)
                {
                    // First throws if a sub-agent is missing from ListaAgenti.
                    var subagente = ListaAgenti.First(x => x.Id == items.IdSubAgente);

                    var sPrpovvigioneCorrente = ListaProvvigioni.FirstOrDefault(x => x.IdAgente == items.IdSubAgente);
                    if (sPrpovvigioneCorrente == null)
                    {
                        sPrpovvigioneCorrente = new LibreriaMagazzino.Model.Provvigioni();
                        sPrpovvigioneCorrente.Idmovimentimagazzino = movimento.Id;
                        sPrpovvigioneCorrente.IdAgente = items.IdSubAgente;
                        sPrpovvigioneCorrente.RagionprineVane = subagente.RagionprineVane;
                        ListaProvvigioni.Add(sPrpovvigioneCorrente);
                    }

                    // Type "I" pays the sub-agent on the agent's base, and any other type pays on
                    // the agent's commission. Example: base 1000, agent commission 50, rate 10
                    // gives 100.00 with "I" and 5.00 otherwise.
                    if (items.TipoCalcoloProvvigioni == "I")
                        sPrpovvigioneCorrente.Imponibile = ProvvigioneCorrente.Imponibile;
                    else
                        sPrpovvigioneCorrente.Imponibile = ProvvigioneCorrente.ImportoProvvigioni;

                    // Assigned, not added, so a stored sub-agent row is overwritten with the new
                    // amount.
                    sPrpovvigioneCorrente.ImportoProvvigioni = FunzioniNumeriche.Arrotonda((sPrpovvigioneCorrente.Imponibile * items.AliquotaProvvigione) / 100, 2);


                }
            }
            // Drops every row still at zero, including other agents' zeroed rows and sub-agents
            // with a zero rate; this also keeps the division below from dividing by a zero base.
            ListaProvvigioni = new ObservableCollection<LibreriaMagazzino.Model.Provvigioni>(ListaProvvigioni.Where(x => x.Imponibile != 0 && x.ImportoProvvigioni != 0));

            foreach (var itemp in ListaProvvigioni)
            {
                // Effective percentage of each row: a commission of 80 on a base of 2000 gives
                // 4.00.
                itemp.AliquotaMedia = FunzioniNumeriche.Arrotonda(((itemp.ImportoProvvigioni * 100) / itemp.Imponibile), 2);
            }

            // In detail mode the results stay in memory only.
            if (!swdettaglio)
                AggiornaProvvigioni(ListaProvvigioni, movimento.Id);

            return ListaProvvigioni;
        }

        /// <summary>
        /// Runs at most twelve rule lookups per eligible row: four with the client, four with the
        /// price list, three with only the article, producer or category, then one with every key
        /// null. The first lookup that returns true ends the search for that row.
        /// </summary>
        private static void CalcoloProvvigioni(Movimentimagazzino movimento, Int32? idagente, bool swdettaglio)
        {
            if (movimento == null)
                return;
            if (movimento.ListaMovimentiArticoli != null && movimento.ListaMovimentiArticoli.Count() != 0)
            {
                foreach (var itema in movimento.ListaMovimentiArticoli.Where(x => !FunzioniNumeriche.IsNullOrZero(x.IdArticolo)))
                {
                    if (!FunzioniNumeriche.IsNullOrZero(itema.IdArticolo))
                    {
                        // Rows with a TipoRigo other than "E" or "R" earn nothing; a null TipoRigo
                        // is still calculated.
                        if (itema.TipoRigo != null && itema.TipoRigo != "E" && itema.TipoRigo != "R") continue;
                        // The article supplies the producer and category keys for the lookups
                        // below.
                        var articolov = ArchiviProvider.GetArticolo((int)itema.IdArticolo);

                        // Client rules come first, from the article, through producer and
                        // category, to the client alone.
                        if (CalcoloProvvigione(itema, movimento.IdClifor, null, itema.IdArticolo, null, null, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(articolov.IdProduttore) && CalcoloProvvigione(itema, movimento.IdClifor, null, null, null, articolov.IdProduttore, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(articolov.IdCategoriaProvvigionale) && CalcoloProvvigione(itema, movimento.IdClifor, null, null, articolov.IdCategoriaProvvigionale, null, swdettaglio)) continue;
                        if (CalcoloProvvigione(itema, movimento.IdClifor, null, null, null, null, swdettaglio)) continue;

                        // Price list rules are tried only when the movement has a price list.
                        if (!FunzioniNumeriche.IsNullOrZero(movimento.IdListinoVendita) && CalcoloProvvigione(itema,null, movimento.IdListinoVendita, itema.IdArticolo, null, null, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(movimento.IdListinoVendita) && !FunzioniNumeriche.IsNullOrZero(articolov.IdProduttore) && CalcoloProvvigione(itema, null, movimento.IdListinoVendita, null, null, articolov.IdProduttore, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(movimento.IdListinoVendita) && !FunzioniNumeriche.IsNullOrZero(articolov.IdCategoriaProvvigionale) && CalcoloProvvigione(itema, null, movimento.IdListinoVendita, null, articolov.IdCategoriaProvvigionale, null, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(movimento.IdListinoVendita) && CalcoloProvvigione(itema, null, movimento.IdListinoVendita, null, null, null, swdettaglio)) continue;
                        // Rules keyed only by article, producer or category.
                        if (CalcoloProvvigione(itema, null, null, itema.IdArticolo, null, null, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(articolov.IdProduttore) && CalcoloProvvigione(itema, null, null, null, null, articolov.IdProduttore, swdettaglio)) continue;
                        if (!FunzioniNumeriche.IsNullOrZero(articolov.IdCategoriaProvvigionale) && CalcoloProvvigione(itema, null, null, null, articolov.IdCategoriaProvvigionale, null, swdettaglio)) continue;
                        
                        // Last, the rule with every key null; if the agent has none, the row adds
                        // nothing.
                        CalcoloProvvigione(itema, null, null, null, null, null, swdettaglio); 
                    }
                }
            }
        }

        /// <summary>
        /// Picks the agent rule whose five keys all equal the arguments, with a null argument
        /// matching only a null field, so a client-only rule is not found by a client-and-article
        /// lookup. Returns true only when a rule exists and the base is not zero, so that false
        /// sends the caller on to the next key set.
        /// </summary>
        private static bool CalcoloProvvigione(Movimentimagazzinoarticoli itema, Int32? IdClifor, Int32? IdListinoVendita, Int32? IdArticolo, Int32? IdCategoriaProvvigionale, Int16? IdProduttore, bool swdettaglio)
        {
            int moltiplicatore = 100;
            var dati = AgenteCorrente.Provvigioni.Where(dati => dati.IdClifor == IdClifor && dati.IdListinoVendita == IdListinoVendita && dati.IdArticoli == IdArticolo && dati.IdCategoriaProvvigioni == IdCategoriaProvvigionale && dati.IdProduttore == IdProduttore).FirstOrDefault();

            if (dati != null)
            {
                decimal iperc = 0;
                decimal iprovv = 0;
                var imponibile = itema.TotaleImponibile;
                // For agents with swSenzaAccise, the excise value is taken out of the base.
                if(!FunzioniNumeriche.IsNullOrZero(itema.utifValoreAccise) && AgenteCorrente.swSenzaAccise == true) imponibile = FunzioniNumeriche.SottraiValore(imponibile, itema.utifValoreAccise);

                // A zero base returns false even when a rule exists, so the remaining lookups also
                // fail and the row earns nothing.
                if (!FunzioniNumeriche.IsNullOrZero(imponibile))
                {
                    // The base is added for every matched row, whatever its TipoRigo.
                    ProvvigioneCorrente.Imponibile = (decimal)FunzioniNumeriche.AggiungiValore(ProvvigioneCorrente.Imponibile, imponibile);

                    // A TipoProvvigione other than "P", "I" or "S" leaves the commission at 0,
                    // while the base is still counted.
                    switch (dati.TipoProvvigione)
                    {
                        case "P":
                            // Under "P" the rates are percentages; with no first threshold,
                            // Aliquota01 applies to any base.
                            if (FunzioniNumeriche.IsNullOrZero(dati.Scaglione01))
                            {
                                iperc = dati.Aliquota01;
                            }
                            else
                            {
                                // The first threshold at or above the base picks its rate.
                                // Example: Scaglione01 1000 at 5 and Scaglione02 5000 at 4, with a
                                // base of 2000, give 4% and a commission of 80.00. A base that no
                                // threshold covers leaves the rate at 0.
                                if (imponibile <= dati.Scaglione01)
                                    iperc = dati.Aliquota01;
                                else
                                {
                                    if (imponibile <= dati.Scaglione02)
                                        iperc = (decimal)dati.Aliquota02;
                                    else
                                    {
                                        if (imponibile <= dati.Scaglione03)
                                            iperc = (decimal)dati.Aliquota03;
                                        else
                                        {
                                            if (imponibile <= dati.Scaglione04)
                                                iperc = (decimal)dati.Aliquota04;
                                            else
                                            {
                                                if (imponibile <= dati.Scaglione05)
                                                    iperc = (decimal)dati.Aliquota05;
                                            }
                                        }
                                    }
                                }
                            }
                            iprovv = FunzioniNumeriche.Arrotonda((decimal)((imponibile * iperc) / moltiplicatore), 2);

                            break;

                        case "I":

                            // Under "I" the bracket's value is a fixed amount, not a percentage:
                            // Scaglione01 500 with Aliquota01 10 pays 10 on a base of 300. With no
                            // Scaglione01 the comparison is false and the lookup starts at the
                            // second bracket.
                            if (imponibile <= dati.Scaglione01)
                            {
                                iprovv = dati.Aliquota01;
                            }
                            else
                            {
                                if (imponibile <= dati.Scaglione02)
                                    iprovv = (decimal)dati.Aliquota02;
                                else
                                {
                                    if (imponibile <= dati.Scaglione03)
                                        iprovv = (decimal)dati.Aliquota03;
                                    else
                                    {
                                        if (imponibile <= dati.Scaglione04)
                                            iprovv = (decimal)dati.Aliquota04;
                                        else
                                        {
                                            if (imponibile <= dati.Scaglione05)
                                                iprovv = (decimal)dati.Aliquota05;
                                        }
                                    }
                                }
                            }
                            break;

                        case "S":
                            // Under "S" the bracket is found the same way as under "I".
                            if (imponibile <= dati.Scaglione01)
                            {
                                iprovv = dati.Aliquota01;
                            }
                            else
                            {
                                if (imponibile <= dati.Scaglione02)
                                    iprovv = (decimal)dati.Aliquota02;
                                else
                                {
                                    if (imponibile <= dati.Scaglione03)
                                        iprovv = (decimal)dati.Aliquota03;
                                    else
                                    {
                                        if (imponibile <= dati.Scaglione04)
                                            iprovv = (decimal)dati.Aliquota04;
                                        else
                                        {
                                            if (imponibile <= dati.Scaglione05)
                                                iprovv = (decimal)dati.Aliquota05;
                                        }
                                    }
                                }
                            }

                            // The commission is the part of the base above the bracket value: a
                            // base of 1000 with a value of 900 pays 100, unrounded.
                            iprovv = (decimal)imponibile - iprovv;
                            break;
                    }
                    // Rows of type "R" take their commission off the agent's total instead of
                    // adding it.
                    if (itema.TipoRigo != "R")
                        ProvvigioneCorrente.ImportoProvvigioni = ProvvigioneCorrente.ImportoProvvigioni + iprovv;
                    else
                        ProvvigioneCorrente.ImportoProvvigioni = ProvvigioneCorrente.ImportoProvvigioni - iprovv;

                    if (swdettaglio)
                    {
                        // Adds to the per-row amount that clcProvvigioni cleared.
                        itema.ImportoProvvigione = FunzioniNumeriche.AggiungiValore(itema.ImportoProvvigione, iprovv);
                        // The row's rate is taken over the full TotaleImponibile, even when excise
                        // was taken out of the base: 4 on 100 gives 4.00.
                        itema.AliquotaMedia = FunzioniNumeriche.Arrotonda((decimal)((itema.ImportoProvvigione * moltiplicatore) / itema.TotaleImponibile), 2);
                    }
                    return true;
                }
            }
            return false;
        }

        /// <summary>
        /// The commissions saved for the movement with this id, each copied into a new object.
        /// </summary>
        public static ObservableCollection<LibreriaMagazzino.Model.Provvigioni> GetProvvigioni(int idmovimento)
        {
            ObservableCollection<LibreriaMagazzino.Model.Provvigioni> lista = new ObservableCollection<LibreriaMagazzino.Model.Provvigioni>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // AsNoTracking, together with disposing the context, leaves the returned rows
                // detached; changes to them reach the database only through AggiornaProvvigioni.
                foreach (var row in db.provvigioni.Where(x => x.Idmovimentimagazzino == idmovimento).AsNoTracking())
                {
                    LibreriaMagazzino.Model.Provvigioni riga = new LibreriaMagazzino.Model.Provvigioni();
                    row.CopiaProprieta(riga);
                    lista.Add(riga);
                }
            }
            return lista;
        }

        /// <summary>
        /// Brings the movement's stored rows in line with the list and saves everything at once.
        /// Rows with an Id are updated, rows with Id 0 are inserted, and zero-valued rows or rows
        /// whose agent is not in the list are deleted.
        /// </summary>
        internal static void AggiornaProvvigioni(ObservableCollection<LibreriaMagazzino.Model.Provvigioni> ListaProvvigioni, int idmovimento)
        {
            using (var DbContext = new LibreriaDBContext())
            {
                var provvigione = new provvigioni();
                foreach (var itemp in ListaProvvigioni)
                {
                    // A zero-valued row that was never stored is simply skipped; for a stored one,
                    // First throws if the Id no longer exists.
                    if (itemp.Imponibile == 0 || itemp.ImportoProvvigioni == 0)
                    {
                        if (itemp.Id != 0)
                        {
                            provvigione = DbContext.provvigioni.First(x => x.Id == itemp.Id);
                            DbContext.provvigioni.Remove(provvigione);
                        }
                    }
                    else
                    {
                        provvigione = new provvigioni();
                        if (itemp.Id != 0)
                            provvigione = DbContext.provvigioni.First(x => x.Id == itemp.Id);

                        GestioneDB.CopiaProprieta(itemp, provvigione);

                        // Only new entities are added; loaded ones are already tracked.
                        if (itemp.Id == 0)
                            DbContext.provvigioni.Add(provvigione);
                    }
                }

                // This query reads the database, so rows added above are not seen and stay. Stored
                // rows of agents missing from the list, such as other agents' rows filtered out in
                // clcProvvigioni, are deleted.
                foreach (var itemp in DbContext.provvigioni.Where(x => x.Idmovimentimagazzino == idmovimento))
                {
                    if (ListaProvvigioni.Where(x => x.IdAgente == itemp.IdAgente).Count() == 0)
                        DbContext.provvigioni.Remove(itemp);
                }
                // Writes every insert, update and delete in a single call.
                GestioneDB.Salvadati(DbContext);
            }
        }
    }
}
