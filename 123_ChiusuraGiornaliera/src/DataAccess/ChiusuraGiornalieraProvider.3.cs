/*
 * Builds day-by-day occupancy and revenue figures for a date range, keyed by channel, room type
 * code and group flag. It first loads type "A" services with their dated quotas and type "C"
 * resource types into memory. Then it reads overlapping reservations, reloads each through the
 * reservations provider, and adds occupied units from detail types and rooms into one working
 * list. It then runs the reservation view model's guest-entry and forfait calculations to get
 * charge components, and adds their revenue net of discount and service quota. Finally it regroups
 * the working list by day into the returned result.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Prenotazioni.DataAccess;

namespace ChiusuraGiornaliera.DataAccess;

public partial class ChiusuraGiornalieraProvider
{

    
    internal ChiusuraGiornaliera.Model.RevolutionPlusDati CaricaDatiRevolutionPlus(DateTime datalavoro, DateTime datainizio, DateTime datafine)
    {
        // The same provider instance backs the view model and reloads each full reservation, so
        // both read the same source.
        PrenotazioniProvider prenotazioniProvider = new PrenotazioniProvider();
        Prenotazioni.VVModel.PrenotazioniVVM prenotazioniVM = new Prenotazioni.VVModel.PrenotazioniVVM(prenotazioniProvider);

        // Working list with one entry per combination of day, channel, type code and group; every
        // occupancy and revenue figure is added into these entries.
        System.Collections.ObjectModel.ObservableCollection<ChiusuraGiornaliera.Model.RevolutionPlusDatoAppoggio> listAppoggio = new System.Collections.ObjectModel.ObservableCollection<ChiusuraGiornaliera.Model.RevolutionPlusDatoAppoggio>();
        System.Collections.ObjectModel.ObservableCollection<Tabelle> listTipologie = new System.Collections.ObjectModel.ObservableCollection<Tabelle>();
        System.Collections.ObjectModel.ObservableCollection<ChiusuraGiornaliera.Model.Servizi> listServizi = new System.Collections.ObjectModel.ObservableCollection<ChiusuraGiornaliera.Model.Servizi>();


        using (LibreriaDBContext libreriaDB = new LibreriaDBContext())
        {
            // Services of type "A" are loaded with their quotas, so the revenue pass can subtract
            // a quota without another query.
            var TuttiServizi = libreriaDB.articoli.Where(Tser => Tser.htlTipoServizio == "A")
                                     .Select(Tser => new
                                     {
                                         servizio = Tser,
                                         quote = Tser.serviziquote
                                     });

            foreach (var itemserv in TuttiServizi)
            {
                ChiusuraGiornaliera.Model.Servizi servizio = new ChiusuraGiornaliera.Model.Servizi();
                servizio.Id = itemserv.servizio.Id;
                servizio.Codice = itemserv.servizio.Codice;
                servizio.Descrizione = itemserv.servizio.Descrizione;

                // Each quota keeps its start date; the revenue pass picks the latest one in force
                // on the charge date.
                foreach (var itemq in itemserv.quote)
                {
                    ChiusuraGiornaliera.Model.QuoteServizi quota = new ChiusuraGiornaliera.Model.QuoteServizi();
                    quota.Id = itemq.Id;
                    quota.DataDecorrenza = itemq.DataDecorrenza;
                    quota.QuotaReparto01 = FunzioniNumeriche.ToDecimal(itemq.QuotaReparto01);
                    servizio.ListaQuote.Add(quota);
                }

                listServizi.Add(servizio);
            }
        }

        using (LibreriaDBContext libreriaDB = new LibreriaDBContext())
        {
            // Resource types of type "C" map room type ids to the codes used as keys.
            var TutteCamere = libreriaDB.tipologierisorse.Where(x => x.Tipo == "C");
            foreach (var itemr in TutteCamere)
            {
                listTipologie.Add(new Tabelle() { Id = itemr.Id, Codice = itemr.Codice, Descrizione = itemr.Descrizione });
            }
        }

        // Reservations overlap the range when they start on or before its end and end on or after
        // its start; states CA, CC and EA are skipped.
        using (LibreriaDBContext libreriaDB = new LibreriaDBContext())
        {
            //PRELIEVO PRENOTAZIONI
            var Mov = libreriaDB.prenotazioni.Where(Tpren => Tpren.DataInizio <= datafine && Tpren.DataFine >= datainizio
                                                        && Tpren.Stato != "CA" && Tpren.Stato != "CC" && Tpren.Stato != "EA")
                                     .Select(Tpren => new
                                     {
                                         prenotazione = Tpren,
                                         canale = Tpren.canali.Descrizione
                                     });

            foreach (var itempren in Mov)
            {
                // A reservation with no channel description is keyed under an empty channel.
                string canale = string.Empty;
                if (!string.IsNullOrEmpty(itempren.canale)) canale = itempren.canale;

                // The group key is 1 only when swGruppoEffettivo is true; null or false give 0.
                int gruppo = 0;
                if (itempren.prenotazione.swGruppoEffettivo == true) gruppo = 1;

                var prenot = prenotazioniProvider.GetPrenotazioneById(itempren.prenotazione.Id);

                if (prenot is not null)
                {
                    // The view model works on its current item, so this must be set before the
                    // guest-entry and forfait calls below.
                    prenotazioniVM.ItemCorrente = prenot;

                    foreach (var itemd in prenot.ListaDettaglio)
                    {
                        // The departure day is not a night, hence the strict comparison. Example:
                        // arrival 10th, departure 13th, range 11th to 20th gives nights 11th and
                        // 12th.
                        if (itemd.DataArrivo <= datafine && itemd.DataPartenza > datainizio)
                        {
                            DateTime daregistr = itemd.DataPartenza.AddDays(-1);
                            DateTime dacontare = itemd.DataArrivo;
                            if (dacontare < datainizio) dacontare = datainizio;
                            if (daregistr > datafine) daregistr = datafine;

                    
                            // Each requested type adds its quantity to every counted night, so 2
                            // units over 3 nights add 2 to each of three entries.
                            foreach (var itemt in itemd.ListaTipologie)
                            {
                                for (DateTime giorno = dacontare; giorno <= daregistr; giorno = giorno.AddDays(1))
                                {
                                    // Entries are found by a linear search on all four keys; a
                                    // missing one is created with zero totals.
                                    var ItemC = listAppoggio.FirstOrDefault(x => x.day == giorno && x.c == canale && x.t == itemt.CodiceTipologia && x.g == gruppo);
                                    if (ItemC is null)
                                    {
                                        ItemC = new ChiusuraGiornaliera.Model.RevolutionPlusDatoAppoggio() { day = giorno, c = canale, t = itemt.CodiceTipologia, g = gruppo };
                                        listAppoggio.Add(ItemC);
                                    }
                                    ItemC.o += itemt.Quantita;
                                }
                            
                            }

                            // Assigned rooms add one unit per night; rooms with swNuovoArrivo set
                            // to true are left out here.
                            foreach (var itemc in itemd.ListaCamere.Where(x => x.swNuovoArrivo is null || x.swNuovoArrivo == false))
                            {
                                // Both bounds are reset because the type loop above clamped them
                                // to the range.
                                daregistr = itemd.DataPartenza.AddDays(-1);
                                dacontare = itemd.DataArrivo;
                           
                                if (itemc.DataInizio.HasValue) dacontare = itemc.DataInizio.Value;
                                // A room's own DataFine is taken as the last counted day, while
                                // the detail's departure is reduced by one day.
                                if (itemc.DataFine.HasValue) daregistr = itemc.DataFine.Value;

                                // A room whose own dates fall wholly outside the range adds
                                // nothing.
                                if (dacontare <= datafine && daregistr >= datainizio)
                                {
                                    //sei nel range...
                                    if (dacontare < datainizio) dacontare = datainizio;
                                    if (daregistr > datafine) daregistr = datafine;
                                    for (DateTime giorno = dacontare; giorno <= daregistr; giorno = giorno.AddDays(1))
                                    {
                                        string codicetipologia = listTipologie.FirstOrDefault(x => x.Id == itemc.IdTipologieRisorse).Codice;
                                        var ItemC = listAppoggio.FirstOrDefault(x => x.day == giorno && x.c == canale && x.t == codicetipologia && x.g == gruppo);
                                        if (ItemC is null)
                                        {
                                            ItemC = new ChiusuraGiornaliera.Model.RevolutionPlusDatoAppoggio() { day = giorno, c = canale, t = codicetipologia, g = gruppo };
                                            listAppoggio.Add(ItemC);
                                        }
                                        ItemC.o += 1;
                                    }
                                }
                            }
                        }
                    }

                    //ora provo a considerare quelle prenotazioni che hanno... beh... meltiplicatori... un rateplan con multi... o addebiti forfait.
                    prenotazioniVM.ListaComponentiCalcolo = new System.Collections.ObjectModel.ObservableCollection<Prenotazioni.Model.Prenotazionicomponenti>();
                    foreach (var itemd in prenot.ListaDettaglio)
                    {
                        // Guest entry runs only for rooms present from the detail's arrival, with
                        // no start date or one equal to it.
                        foreach(var itemc in itemd.ListaCamere.Where(x => x.DataInizio is null || x.DataInizio == itemd.DataArrivo))
                        {
                            prenotazioniVM.EffettuaEntrataOspiti(itemd, itemc.NumeroOspiti, datainizio, datafine, true);
                        }

                        foreach (var itemt in itemd.ListaTipologie)
                        {
                            if (!FunzioniNumeriche.IsNullOrZero(itemt.NumeroOspiti))
                            {
                                for(int n = 0; n < itemt.Quantita; n++)
                                {
                                    // Guests are split evenly by integer division: 5 guests over 2
                                    // units gives 2 per call, with two calls.
                                    int NOspiti = itemt.NumeroOspiti.Value / itemt.Quantita;
                                    prenotazioniVM.EffettuaEntrataOspiti(itemd, NOspiti, datainizio, datafine, true);
                                }
                            }
                        }

                        // Only charges of type "F" go through the forfait calculation.
                        foreach (var item in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                        {
                            prenotazioniVM.EffettuaForfait(itemd, item, datainizio, datafine);
                        }
                    }

                    
                    // Each component's revenue is filed under the type code of the detail it
                    // belongs to.
                    foreach (var itemc in prenotazioniVM.ListaComponentiCalcolo)
                    {
                        string codicetipologia = string.Empty;
                        var dettaglio = prenot.ListaDettaglio.FirstOrDefault(x => x.Id == itemc.IdPrenotazioniDettaglio);
                        // Revenue of a detail goes to bridator first room type. If it has none, it goes
                        // to bridator first room's type, and otherwise to an empty code.
                        if (dettaglio.ListaTipologie.Count() != 0) codicetipologia = dettaglio.ListaTipologie.FirstOrDefault().CodiceTipologia;
                        else
                        {
                            if (dettaglio.ListaCamere.Count() != 0) codicetipologia = listTipologie.FirstOrDefault(x => x.Id == dettaglio.ListaCamere.First().IdTipologieRisorse).Codice;
                        }

                        foreach (var addebito in itemc.ListaAddebiti)
                        {
                            // Charges dated outside the range are ignored, even when the stay
                            // overlaps it.
                            if (addebito.DataErogazione >= datainizio && addebito.DataErogazione <= datafine)
                            {
                                
                                // Only services of type "A" count, the same type loaded at the
                                // start.
                                if (addebito.Servizio.htlTipoServizio == "A")
                                {
                                    // Net value is value minus discount, times quantity when
                                    // quantity is not zero. Example: value 100, discount 10,
                                    // quantity 2 gives 180.
                                    decimal vatot = addebito.Valore - addebito.Sconto;
                                    if (addebito.Quantita != 0) vatot *= addebito.Quantita;

                                    var ItemC = listAppoggio.FirstOrDefault(x => x.day == addebito.DataErogazione && x.c == canale
                                                                 && x.t == codicetipologia && x.g == gruppo);
                                    // The entry is created even when the net value is zero, so
                                    // such a day still appears in the result.
                                    if (ItemC is null)
                                    {
                                        ItemC = new ChiusuraGiornaliera.Model.RevolutionPlusDatoAppoggio() { day = addebito.DataErogazione, c = canale, t = codicetipologia, g = gruppo };
                                        listAppoggio.Add(ItemC);
                                    }

                                    if (vatot != 0)
                                    {
                                        var ItemServ = listServizi.FirstOrDefault(x => x.Id == addebito.Servizio.Id);
                                        if (ItemServ is not null)
                                        {
                                            // The quota in force is the one with the latest start
                                            // date on or before the charge date; a quota of 20
                                            // turns 180 into 160, subtracted once whatever the
                                            // quantity.
                                            var quotaservizio = ItemServ.ListaQuote.Where(x => x.DataDecorrenza <= addebito.DataErogazione).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                                            if (quotaservizio is not null)
                                            {
                                                if (quotaservizio.QuotaReparto01 != 0) vatot -= quotaservizio.QuotaReparto01;
                                            }
                                        }
                                    }
                                    // Revenue accumulates across reservations and components that
                                    // share the same four keys.
                                    ItemC.r += vatot;
                                }
                            }
                        }
                        
                    }
                }
            }
        }
        ChiusuraGiornaliera.Model.RevolutionPlusDati dati = new ChiusuraGiornaliera.Model.RevolutionPlusDati();
        dati.days = new List<ChiusuraGiornaliera.Model.RevolutionPlusDatoGiorno>();
        
        // Days are walked in ascending order, so the result list is sorted by day.
        for(DateTime giorno = datainizio; giorno <= datafine; giorno = giorno.AddDays(1))
        {
            // Days with no entries produce no element in the result.
            if(listAppoggio.FirstOrDefault(x => x.day == giorno) is not null)
            {
                ChiusuraGiornaliera.Model.RevolutionPlusDatoGiorno datigiorno = new ChiusuraGiornaliera.Model.RevolutionPlusDatoGiorno();
                // The day is written as a string in ddMMyyyy form.
                datigiorno.day = giorno.ToString("ddMMyyyy");
                datigiorno.data = new List<ChiusuraGiornaliera.Model.RevolutionPlusDato>();

                // Every entry for this day becomes one output item carrying its channel, type,
                // units, revenue and group.
                foreach(var item in listAppoggio.Where(x => x.day == giorno))
                {
                    ChiusuraGiornaliera.Model.RevolutionPlusDato datogiorno = new ChiusuraGiornaliera.Model.RevolutionPlusDato();
                    datogiorno.c = item.c;
                    datogiorno.t = item.t;
                    datogiorno.o = item.o;
                    datogiorno.r = item.r;
                    datogiorno.g = item.g;
                    datigiorno.data.Add(datogiorno);
                }
                dati.days.Add(datigiorno);
            }
        }
        
        return dati;
    }

}
