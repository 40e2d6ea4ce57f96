/*
 * Builds payment-forecast report rows for a lodging structure from the database through the EF
 * Core context. The constructor caches clients and channels once, and the load methods reuse these
 * lists to turn client, channel and market ids into codes and descriptions. CaricaDati takes
 * active bookings in a date window, totals the guest and account amounts (from real stays after
 * check-in, or simulated through the bookings view-model before it), and spreads the account part
 * over payment dates. CaricaScadenze reads open receivable instalments, removes what has already
 * been collected, and keeps only the unpaid part. Both return rows sorted by payment date, then
 * departure, then arrival.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria;
using Libreria.DataContext;

namespace PrevisioneIncassi.DataAccess
{
    /// <summary>
    /// Holds the cached lookup lists shared by every load method, so one instance reflects the
    /// clients and channels present when it was built.
    /// </summary>
    public class PrevisioneIncassiProvider
    {
        /// <summary>
        /// Only clients whose htlTipoCliente is set, each carrying the name copied from its related
        /// anagrafica record.
        /// </summary>
        ObservableCollection<PrevisioneIncassi.Model.Clifor> listaclifor;

        /// <summary>
        /// Holds both channels and markets; CaricaCanali separates them by Tipo, and market ids are
        /// looked up here too.
        /// </summary>
        ObservableCollection<PrevisioneIncassi.Model.Canali> listacanali;


        /// <summary>
        /// Fills both caches in one context; it must finish before any other method, because they
        /// all read these lists.
        /// </summary>
        public PrevisioneIncassiProvider()
        {

            listaclifor = new ObservableCollection<PrevisioneIncassi.Model.Clifor>();
            listacanali = new ObservableCollection<PrevisioneIncassi.Model.Canali>();

            listaclifor = new ObservableCollection<PrevisioneIncassi.Model.Clifor>();
            using (var ctx = new LibreriaDBContext())
            {
                // Include loads anagrafica with each client so the name can be read without a
                // further query.
                foreach (var linea in ctx.clifor.Include("anagrafica").Where(x => x.htlTipoCliente != null))
                {
                    PrevisioneIncassi.Model.Clifor item = new PrevisioneIncassi.Model.Clifor();

                    // Copies the matching properties from the entity onto the model object; the
                    // name is not part of that copy and is set next.
                    Libreria.GestioneDB.CopiaProprieta(linea, item);

                    item.RagionprineVane = linea.anagrafica.RagionprineVane;

                    listaclifor.Add(item);


                }


                listacanali = new ObservableCollection<PrevisioneIncassi.Model.Canali>();
                foreach (var canale in ctx.canali)
                {
                    PrevisioneIncassi.Model.Canali item = new PrevisioneIncassi.Model.Canali();

                    Libreria.GestioneDB.CopiaProprieta(canale, item);

                    listacanali.Add(item);
                }

            }

        }

        /// <summary>
        /// Reads a fresh copy of every lodging structure on each call, with no caching and no
        /// filter.
        /// </summary>
        internal ObservableCollection<PrevisioneIncassi.Model.Strutturericettive> CaricaStrutture()
        {
            var output = new ObservableCollection<PrevisioneIncassi.Model.Strutturericettive>();

            using (var ctx = new LibreriaDBContext())
            {
                foreach (var linea in ctx.strutturericettive)
                {
                    PrevisioneIncassi.Model.Strutturericettive item = new PrevisioneIncassi.Model.Strutturericettive();

                    Libreria.GestioneDB.CopiaProprieta(linea, item);

                    output.Add(item);
                }

            }

            return output;
        }

        internal ObservableCollection<PrevisioneIncassi.Model.Clifor> CaricaClifor()
        {
            return listaclifor;
        }

        /// <summary>
        /// Returns a new list each time, so inserting the blank entry never changes the shared
        /// cache.
        /// </summary>
        internal ObservableCollection<PrevisioneIncassi.Model.Canali> CaricaCanali(string tipo)
        {
            ObservableCollection<PrevisioneIncassi.Model.Canali> newlistacanali = new ObservableCollection<PrevisioneIncassi.Model.Canali>(listacanali.Where(x => x.Tipo == tipo));

            // The blank entry goes to the top as a "no choice" item; when its Id is 0, CaricaDati
            // and CaricaScadenze skip that filter.
            newlistacanali.Insert(0, new PrevisioneIncassi.Model.Canali());

            return newlistacanali;
        }

        /// <summary>
        /// Each booking can yield several rows, one per instalment date that falls inside
        /// datainizio..datafine, plus a separate guest-amount row when needed.
        /// </summary>
        internal ObservableCollection<PrevisioneIncassi.Model.StampaDettaglio> CaricaDati(int idstruttura, DateTime datainizio, DateTime datafine, PrevisioneIncassi.Model.Clifor cliforfiltro, PrevisioneIncassi.Model.Canali canalefiltro, PrevisioneIncassi.Model.Canali mercatofiltro, bool swescludiopzioni)
        {
            // The hotel's working date, used below as the lower bound of a booking's end date.
            LibreriaHotel.Model.Obvitix datigeneralihotel = LibreriaHotel.VarieHotel.GetObviTix();

            Prenotazioni.DataAccess.PrenotazioniProvider prenotazioneprovider = new Prenotazioni.DataAccess.PrenotazioniProvider();

            // The view-model supplies the simulated check-in and flat-rate calculations used for
            // bookings whose guests are not yet checked in.
            Prenotazioni.VVModel.PrenotazioniVVM prenotazioniCalcoli = new Prenotazioni.VVModel.PrenotazioniVVM(prenotazioneprovider);


            var output = new ObservableCollection<PrevisioneIncassi.Model.StampaDettaglio>();

            using (var ctx = new LibreriaDBContext())
            {

                // Keeps bookings of the structure that start on or before datafine and have not
                // ended before the working date, leaving out states CA, CC and LA.
                var lista = ctx.prenotazioni.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura && Tpren.DataInizio <= datafine && Tpren.DataFine >= datigeneralihotel.DataLavoro && Tpren.Stato != "CA" && Tpren.Stato != "CC" && Tpren.Stato != "LA").Select(Tpren => new { prenotazione = Tpren });

                if (swescludiopzioni)
                {
                    // With the flag set, only bookings with no expiry date, or one already in the
                    // past, remain.
                    lista = lista.Where(x => x.prenotazione.DataScadenza == null || x.prenotazione.DataScadenza < DateTime.Today);

                }

                // The client filter has no zero check, unlike the channel and market filters
                // below.
                if (cliforfiltro != null)
                    lista = lista.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);

                if (canalefiltro != null && canalefiltro.Id != 0)
                    lista = lista.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);

                if (mercatofiltro != null && mercatofiltro.Id != 0)
                    lista = lista.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);

                // All amounts and counters start at zero for each booking, so nothing carries over
                // between rows.
                foreach (var itemprenotazione in lista)
                {
                    decimal importoperconto = 0.00M;

                    // Importo che dovrà pagare il cliente al check out
                    decimal importocliente = 0.00M;

                    decimal acconto = 0.00M;

                    int pax = 0;
                    int presenze = 0;
                    string arrangiamento = String.Empty;

                    // Loads the booking again with its details, rooms, types, charges and
                    // deposits, which the calculations need.
                    Prenotazioni.Model.Prenotazioni itemcalcolo = prenotazioneprovider.GetPrenotazioneById(itemprenotazione.prenotazione.Id);

                    if (itemcalcolo != null)
                    {
                        // Points the view-model at this booking before any EffettuaEntrataOspiti
                        // or EffettuaForfait call.
                        prenotazioniCalcoli.ItemCorrente = itemcalcolo;

                        bool presenzepresenti = false;
                        bool presenzeassenti = false;

                        // Verifichiamo se le presenze sono definite, nel caso nel quale sono definite 
                        // il calcolo avverrà successivamente sulle reali presenze

                        foreach (Prenotazioni.Model.Prenotazionidettaglio itemdettaglio in itemcalcolo.ListaDettaglio)
                        {
                            // Only the first component with a non-null swPresente in each detail
                            // decides: true marks a check-in, false marks absence, and null moves
                            // on to the next component.
                            foreach (Prenotazioni.Model.Prenotazionicomponenti itemcomponente in itemdettaglio.ListaComponenti)
                            {
                                if (itemcomponente.swPresente == true)
                                {
                                    // INDICA che il check in è stato effettuato, quindi saranno da usare i giorni di presenza
                                    presenzepresenti = true;

                                    break;
                                }

                                if (itemcomponente.swPresente == false)
                                {
                                    presenzeassenti = true;
                                    break;
                                }
                            }
                        }

                        #region Calcoli Normali




                        // When any detail reports an absent guest, the whole calculation is
                        // skipped: pax, presenze, amounts and deposit stay zero, yet the row is
                        // still built below.
                        if (!presenzeassenti)
                        {

                            if (presenzepresenti)
                            {
                                foreach (Prenotazioni.Model.Prenotazionidettaglio itemdettaglio in itemcalcolo.ListaDettaglio)
                                {

                                    // Nights of this detail, e.g. arrival on the 10th and
                                    // departure on the 13th gives 3.
                                    int stanziamenti = ((TimeSpan)(itemdettaglio.DataPartenza - itemdettaglio.DataArrivo)).Days;

                                    foreach (Prenotazioni.Model.Prenotazionicomponenti itemccomponente in itemdettaglio.ListaComponenti)
                                    {
                                        // Each component counts as one guest staying every night
                                        // of its detail.
                                        pax++;

                                        presenze += stanziamenti;

                                        // Charges are read from the database for each component;
                                        // see CalcoloPresenti.
                                        CalcoloPresenti(itemccomponente.Id, ref arrangiamento, ref importoperconto, ref importocliente);

                                    }
                                }

                            }
                            else
                            {

                                // Cleared for each booking; the loop after the details reads this
                                // list, so the simulated check-ins and flat rates below must fill
                                // it.
                                prenotazioniCalcoli.ListaComponentiCalcolo = new ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();

                                ObservableCollection<Prenotazioni.Model.Prenotazionirisorse> riepilogocamere = new ObservableCollection<Prenotazioni.Model.Prenotazionirisorse>();

                                foreach (Prenotazioni.Model.Prenotazionidettaglio itemdettaglio in itemcalcolo.ListaDettaglio)
                                {
                                    int stanziamenti = ((TimeSpan)(itemdettaglio.DataPartenza - itemdettaglio.DataArrivo)).Days;

                                    // Only rooms starting on the arrival date, or with no start
                                    // date, are counted, so a room change within the stay does not
                                    // add bridator guests twice.
                                    foreach (Prenotazioni.Model.Prenotazionirisorse itemristorsa in itemdettaglio.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemdettaglio.DataArrivo))
                                    {
                                        prenotazioniCalcoli.EffettuaEntrataOspiti(itemdettaglio, itemristorsa.NumeroOspiti, null, null);

                                        // Il contatore degli ospiti è la somma di quelli che hanno prenotato le camere e quelli che hanno prenotato le risorse (campi, sale ecc.)
                                        pax += itemristorsa.NumeroOspiti;

                                        presenze += itemristorsa.NumeroOspiti * stanziamenti;
                                    }

                                    foreach (Prenotazioni.Model.Prenotazionirisorse itemristorsa in itemdettaglio.ListaRisorse.Where(x => x.DataInizio == null || x.DataInizio == itemdettaglio.DataArrivo))
                                    {
                                        // Guests on resources count toward pax only, not toward
                                        // nights.
                                        pax += itemristorsa.NumeroOspiti;
                                    }

                                    foreach (Prenotazioni.Model.Prenotazionitipologie itemristorsa in itemdettaglio.ListaTipologie)
                                    {
                                        if (itemristorsa.NumeroOspiti.IsNullOrZero() == false)
                                        {

                                            int numeroospiti = itemristorsa.NumeroOspiti.Value;
                                            int qtacamere = itemristorsa.Quantita;

                                            // Spreads the guests of a room type over its rooms
                                            // using what remains. For example, 5 guests in 2 rooms
                                            // gives 5/2 = 2 for the first room, then 3/1 = 3 for
                                            // the last, so the total stays 5.
                                            for (int aa = 0; aa < itemristorsa.Quantita; aa++)
                                            {

                                                int numeroospitilocali = numeroospiti / qtacamere;

                                                prenotazioniCalcoli.EffettuaEntrataOspiti(itemdettaglio, numeroospitilocali, null, null);

                                                // Il contatore degli ospiti è la somma di quelli che hanno prenotato le camere e quelli che hanno prenotato le risorse (campi, sale ecc.)
                                                pax += Libreria.FunzioniNumeriche.ToInt(numeroospitilocali);

                                                presenze += Libreria.FunzioniNumeriche.ToInt(numeroospitilocali * stanziamenti);


                                                numeroospiti -= numeroospitilocali;
                                                qtacamere--;

                                            }
                                        }
                                    }

                                    // Calcolo dei vari addebiti presenti in pula ed inseriti in lista

                                    foreach (Prenotazioni.Model.Prenotazioniaddebiti itemforfait in itemdettaglio.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                        prenotazioniCalcoli.EffettuaForfait(itemdettaglio, itemforfait, null, null);

                                    // Charges of type B go straight to the guest amount: value
                                    // times quantity, or value alone when the quantity is null or
                                    // zero.
                                    foreach (Prenotazioni.Model.Prenotazioniaddebiti itemforfait in itemdettaglio.ListaAddebiti.Where(x => x.TipoAddebito == "B"))
                                    {

                                        decimal importo = itemforfait.Valore;

                                        if (itemforfait.Quantita.IsNullOrZero() == false)
                                            importo *= itemforfait.Quantita;

                                        importocliente += importo;
                                    }
                                }
                                // Reads the charges the simulation produced for each component.
                                foreach (Prenotazioni.Model.Prenotazionicomponenti itemcomponente in prenotazioniCalcoli.ListaComponentiCalcolo)
                                {
                                    foreach (Prenotazioni.Model.Addebiti itemaddebito in itemcomponente.ListaAddebiti)
                                    {

                                        if (itemaddebito.Servizio.htlTipoServizio == "A")
                                        {
                                            // The first service of type A found sets the board
                                            // arrangement; later ones do not replace it.
                                            if (string.IsNullOrEmpty(arrangiamento))
                                                arrangiamento = itemaddebito.Servizio.Codice;

                                        }

                                        // For example, value 100, discount 10 and quantity 3 gives
                                        // 270; a zero quantity keeps 90.
                                        decimal importo = itemaddebito.Valore - itemaddebito.Sconto;

                                        if (itemaddebito.Quantita != 0.00M)
                                            importo *= itemaddebito.Quantita;

                                        // Type A charges are billed to the account; every other
                                        // value goes to the guest.
                                        if (itemaddebito.Addebito == "A")
                                        {
                                            importoperconto += importo;
                                        }
                                        else
                                        {
                                            importocliente += importo;
                                        }

                                    }

                                }
                            }

                            foreach (var itemacconto in itemcalcolo.ListaAcconti)
                            {
                                acconto += itemacconto.Importo;

                            }


                            // The deposit is taken from the account amount only when that amount
                            // is larger. For example, 300 on account with a 100 deposit leaves
                            // 200. With 50 on account, the guest amount drops by 100 instead, even
                            // if it goes negative.
                            if (acconto != 0.00M)
                            {
                                if (importoperconto > acconto)
                                    importoperconto -= acconto;
                                else
                                    importocliente -= acconto;
                            }
                        }

                        #endregion

                        PrevisioneIncassi.Model.StampaDettaglio itemdaaggiungere = new PrevisioneIncassi.Model.StampaDettaglio();

                        itemdaaggiungere.Descrizione = itemcalcolo.Descrizione;
                        itemdaaggiungere.DataArrivo = itemcalcolo.DataInizio;
                        itemdaaggiungere.DataPartenza = itemcalcolo.DataFine;

                        // These lookups need the booking's client and channel to be in the cached
                        // lists; a client without htlTipoCliente is not there.
                        if (itemcalcolo.IdClifor.IsNullOrZero() == false)
                            itemdaaggiungere.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;

                        if (itemcalcolo.IdCanale.IsNullOrZero() == false)
                            itemdaaggiungere.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;

                        if (itemcalcolo.IdMercato.IsNullOrZero() == false)
                            itemdaaggiungere.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;

                        // The room shown is the first room of the first detail, when both exist.
                        if (itemcalcolo.ListaDettaglio.Count() != 0 && itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0)
                            itemdaaggiungere.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;

                        itemdaaggiungere.Progressivo = itemcalcolo.Progressivo;

                        itemdaaggiungere.DataScadenza = itemcalcolo.DataScadenza;

                        itemdaaggiungere.Pax = pax;
                        itemdaaggiungere.Presenze = presenze;


                        itemdaaggiungere.Arrangiamento = arrangiamento;

                        itemdaaggiungere.ImportoCliente = importocliente;
                        itemdaaggiungere.Acconto = acconto;

                        // Generiamo la prima scadenza decrizionandola dalla data di consuntivo
                        DateTime[] scadenze = new DateTime[100];
                        // Index 0 of both arrays stays unused; instalment numbering starts at 1.
                        // If no payment split is computed, the single instalment falls on the
                        // booking's end date and bridator amount stays zero unless an account amount is
                        // set below.
                        scadenze[1] = itemcalcolo.DataFine;

                        decimal[] importirate = new decimal[100];

                        // Only a non-zero account amount is split; the guest amount is always due
                        // on the end date.
                        if (importoperconto != 0.00M)
                        {
                            var clifor = listaclifor.FirstOrDefault(x => x.Id == itemcalcolo.IdClifor);

                            if (clifor != null && !string.IsNullOrEmpty(clifor.CondizionePagamento))
                            {
                                // Replaces both arrays with the dates and amounts given by the
                                // client's payment condition, counted from the booking's end date.
                                Libreria.Varie.CalcoloScadenze(out scadenze, out importirate, clifor.CondizionePagamento, importoperconto, 0.00M, itemcalcolo.DataFine);
                            }
                            else
                            {
                                // Without a payment condition the whole account amount falls on
                                // the single end-date instalment.
                                importirate[1] = importoperconto;
                            }
                        }




                        // Eseguiamo il ciclo per il numero di scadenze trovate
                        for (int nscadenza = 1; nscadenza <= scadenze.Where(x => x != DateTime.MinValue).Count(); nscadenza++)
                        {

                            // The loop runs from 1 up to the number of set dates, so the dates
                            // must fill consecutive slots from 1; only those inside the requested
                            // window produce rows.
                            if (scadenze[nscadenza] >= datainizio && scadenze[nscadenza] <= datafine)
                            {

                                itemdaaggiungere.DataPagamento = scadenze[nscadenza];
                                itemdaaggiungere.ImportoPerconto = importirate[nscadenza];

                                // The total of an instalment row is its account share plus
                                // whatever guest amount the row still carries.
                                itemdaaggiungere.Totale = itemdaaggiungere.ImportoPerconto.AggiungiValore(itemdaaggiungere.ImportoCliente);

                                // The instalment number is shown only when there is more than one
                                // date.
                                if (scadenze.Where(x => x != DateTime.MinValue).Count() > 1)
                                    itemdaaggiungere.Rata = nscadenza;

                                // If the first account instalment falls on a day other than
                                // check-out, the guest amount gets bridator own row dated at check-out.
                                // It is then removed from the instalment row so it is not counted
                                // twice. This happens only on instalment 1.
                                if (importocliente != 0.00M && importoperconto != 0.00M && itemdaaggiungere.DataPagamento != itemcalcolo.DataFine && nscadenza == 1)
                                {
                                    // The copy keeps the booking's data but only the guest amount,
                                    // dated at the end date.
                                    var rigaclientealtragiorno = itemdaaggiungere.Clone() as
                               PrevisioneIncassi.Model.StampaDettaglio;

                                    rigaclientealtragiorno.DataPagamento = itemcalcolo.DataFine;
                                    rigaclientealtragiorno.ImportoPerconto = null;

                                    rigaclientealtragiorno.Totale = importocliente;

                                    output.Add(rigaclientealtragiorno);

                                    itemdaaggiungere.Totale = itemdaaggiungere.Totale.SottraiValore(importocliente);

                                    itemdaaggiungere.ImportoCliente = null;

                                }


                                // Faccio il contorllo che ci siano delle righa da trasmetgtere
                                if (!itemdaaggiungere.Totale.IsNullOrZero() || Libreria.InfoGlobali.LicenzaUso == "862" && acconto != 0.00M)
                                    output.Add(itemdaaggiungere);


                                // Later instalments work on a copy without the guest amount, so
                                // that amount shows only on the first row emitted.
                                itemdaaggiungere = itemdaaggiungere.Clone() as
                                    PrevisioneIncassi.Model.StampaDettaglio;

                                itemdaaggiungere.ImportoCliente = null;
                            }

                        }




                    }
                }

            }
            // Rows are sorted by payment date, then departure date, then arrival date.
            return new ObservableCollection<PrevisioneIncassi.Model.StampaDettaglio>(output.OrderBy(y => y.DataPagamento).ThenBy(o => o.DataPartenza).ThenBy(x => x.DataArrivo));
        }

        /// <summary>
        /// Adds the component's charges that are not yet linked to a cash register (IdCassa null)
        /// into the caller's totals, using the same rules as the simulated charge loop. It opens
        /// its own context on each call.
        /// </summary>
        private void CalcoloPresenti(int idcomponente, ref string arrangiamento, ref decimal importoperconto, ref decimal importocliente)
        {
            using (var ctx = new LibreriaDBContext())
            {
                // Include loads the article so its service type and code can be read.
                foreach (var itemaddebiti in ctx.addebiti.Include("articoli").Where(x => x.IdPrenotazioniComponenti == idcomponente && x.IdCassa == null))
                {

                    // The first service of type A sets the arrangement, as in CaricaDati.
                    if (itemaddebiti.articoli.htlTipoServizio == "A")
                    {
                        if (string.IsNullOrEmpty(arrangiamento))
                            arrangiamento = itemaddebiti.articoli.Codice;

                    }

                    decimal importo = itemaddebiti.Valore - itemaddebiti.Sconto;

                    if (itemaddebiti.Quantita != 0.00M)
                        importo *= itemaddebiti.Quantita;

                    if (itemaddebiti.Addebito == "A")
                    {
                        importoperconto += importo;
                    }
                    else
                    {
                        importocliente += importo;
                    }


                }
            }
        }

        /// <summary>
        /// Lists open receivable instalments (partite of type C) for the structure's activity with
        /// due dates in the window, showing each one's unpaid remainder.
        /// </summary>
        internal ObservableCollection<PrevisioneIncassi.Model.StampaScadenze> CaricaScadenze(Model.Strutturericettive struttura, DateTime datainizio, DateTime datafine, Model.Clifor cliforfiltro, Model.Canali canalefiltro, Model.Canali mercatofiltro)
        {
            ObservableCollection<PrevisioneIncassi.Model.StampaScadenze> output = new ObservableCollection<PrevisioneIncassi.Model.StampaScadenze>();

            using (var ctx = new LibreriaDBContext())
            {
                // The projection brings the instalment together with its entry, cash record,
                // booking and collections, so the filters and the loop below can reach them.
                var query = ctx.partitescadenze.Where(Tscad => Tscad.partite.IdAziendaAttivita == struttura.IdAttivita && Tscad.Data >= datainizio && Tscad.Data <= datafine && Tscad.partite.Tipo == "C").
                  Select(Tscad => new
                  {
                      scadenza = Tscad,
                      partita = Tscad.partite,
                      cassa = Tscad.partite.cassa,
                      prenotazione = Tscad.partite.cassa.prenotazioni,
                      incassi = from ric in Tscad.partiteincassi select new { incasso = ric },
                  });

                // The client filter uses the entry's client, while channel and market come from
                // the related booking.
                if (cliforfiltro != null)
                    query = query.Where(x => x.partita.IdClifor == cliforfiltro.Id);

                if (canalefiltro != null && canalefiltro.Id != 0)
                    query = query.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);

                if (mercatofiltro != null && mercatofiltro.Id != 0)
                    query = query.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);

                // Each instalment is queued unless it is fully paid or has no cash record.
                foreach (var item in query)
                {

                    bool swaccoda = true;


                    if (item.incassi != null)
                    {
                        // Collected amount plus allowance. For example, an instalment of 500 with
                        // 200 collected and 50 allowed leaves 250 to show.
                        decimal totaleincasso = Libreria.FunzioniNumeriche.ToDecimal((from x in item.incassi
                                                  select x.incasso.Importo).Sum());

                        totaleincasso += ((from x in item.incassi
                                           select x.incasso.Abbuono).Sum()).ToDecimal();

                        // When collections cover the instalment it is dropped; otherwise its
                        // Importo is overwritten in memory with the remainder.
                        if (totaleincasso >= item.scadenza.Importo)
                            swaccoda = false;
                        else
                            item.scadenza.Importo -= totaleincasso;

                    }

                    // Instalments with no cash record are left out, because the arrival and
                    // departure dates come from it.
                    if (item.cassa == null)
                        swaccoda = false;


                    if (swaccoda)
                    {
                        PrevisioneIncassi.Model.StampaScadenze itemdaaggiungere = new PrevisioneIncassi.Model.StampaScadenze();

                        itemdaaggiungere.Descrizione = item.partita.Descrizione;
                        itemdaaggiungere.DataPagamento = item.scadenza.Data;

                        itemdaaggiungere.DataArrivo = item.cassa.DataArrivo;
                        itemdaaggiungere.DataPartenza = item.cassa.DataPartenza;

                        // Needs the entry's client to be in the cached client list.
                        if (item.partita.IdClifor.IsNullOrZero() == false)
                            itemdaaggiungere.CodiceClifor = listaclifor.First(x => x.Id == item.partita.IdClifor).Codice;

                        // Channel, market and progressive number appear only when the cash record
                        // is linked to a booking.
                        if (item.prenotazione != null)
                        {
                            if (item.prenotazione.IdCanale.IsNullOrZero() == false)
                                itemdaaggiungere.DescrizioneCanale = listacanali.First(x => x.Id == item.prenotazione.IdCanale).Descrizione;

                            if (item.prenotazione.IdMercato.IsNullOrZero() == false)
                                itemdaaggiungere.DescrizioneMercato = listacanali.First(x => x.Id == item.prenotazione.IdMercato).Descrizione;

                            itemdaaggiungere.Progressivo = item.prenotazione.Progressivo;
                        }

                        if (item.cassa != null)
                            itemdaaggiungere.Pax = item.cassa.NumeroOspiti;

                        // Both the account amount and the total show the unpaid remainder worked
                        // out above.
                        itemdaaggiungere.ImportoPerconto = item.scadenza.Importo;

                        itemdaaggiungere.Totale = item.scadenza.Importo;


                        // Faccio il contorllo che ci siano delle righa da trasmetgtere
                        output.Add(itemdaaggiungere);

                    }
                }

            }

            // Rows are sorted the same way as in CaricaDati.
            ObservableCollection<PrevisioneIncassi.Model.StampaScadenze> output1 =
                new ObservableCollection<PrevisioneIncassi.Model.StampaScadenze>(output.OrderBy(y => y.DataPagamento).ThenBy(o => o.DataPartenza).ThenBy(x => x.DataArrivo));


            return output1;
        }

    }

}
