/*
 * Builds one report row per hotel booking, with guest, night and amount totals. The constructor
 * reads customers, channels and contracts once; the filter loaders hand these lists out, and the
 * data methods use them to look up codes and descriptions. Each of the three CaricaDati methods
 * filters bookings in the database by structure, date mode, state and optional filters, then
 * reloads each match through PrenotazioniProvider. It then replays the booking's rooms, room types
 * and flat-rate charges through a PrenotazioniVVM, whose ListaComponentiCalcolo is summed into a
 * StampaDettaglio. The variants differ in which amounts they add, and all return rows ordered by
 * arrival date.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Internal;
using PrevisioneProduzione.Model;
using Prenotazioni.DataAccess;
using Prenotazioni.Model;
using Prenotazioni.VVModel;
using System.Collections.ObjectModel;
using System.Windows;
using Strutturericettive = PrevisioneProduzione.Model.Strutturericettive;
namespace PrevisioneProduzione.DataAccess
{
    /// <summary>
    /// Keeps its lookup lists for the whole life of the instance, so customers, channels or
    /// contracts added after construction are seen only by a new instance.
    /// </summary>
    public class PrevisioneProduzioneProvider
    {
        /// <summary>
        /// Hotel settings read once at construction; CalcoloScorporoIVA takes the hotel-wide VAT
        /// code from here when a service is flagged to use it.
        /// </summary>
        private LibreriaHotel.Model.Obvitix obvitix;
        /// <summary>
        /// Customers with a non-null htlTipoCliente; CaricaClifor returns this same instance, and
        /// the data methods look up CodiceClifor in it by Id.
        /// </summary>
        private ObservableCollection<Clifor> listaclifor;
        /// <summary>
        /// All channel rows; the data methods also search it for market Ids (IdMercato), so
        /// channels and markets share this list and CaricaCanali separates them by Tipo.
        /// </summary>
        private ObservableCollection<Canali> listacanali;
        /// <summary>
        /// Contracts reduced to Id and Descrizione, enough for a selection list and for matching
        /// IdCtrHotel in the data methods.
        /// </summary>
        private ObservableCollection<Tabelle> listacontratti;
        /// <summary>
        /// Loads the three lookup lists inside one database context, so constructing the provider
        /// costs three queries before any other method is called.
        /// </summary>
        public PrevisioneProduzioneProvider()
        {
            obvitix = LibreriaHotel.VarieHotel.GetObviTix();
            listaclifor = new ObservableCollection<Clifor>();
            listacanali = new ObservableCollection<Canali>();
            listacontratti = new ObservableCollection<Tabelle>();

            listaclifor = new ObservableCollection<Clifor>();
            using (var dbcontxt = new LibreriaDBContext())
            {
                // Include loads the related anagrafica in the same query, because RagionprineVane
                // is read from it inside the loop; the query runs when the foreach enumerates it.
                var lstxx = dbcontxt.clifor.Include("anagrafica").Where(x => x.htlTipoCliente != null);
                foreach (var item in lstxx)
                {
                    Clifor cliforM = new Clifor();
                    // CopiaProprieta fills the model from the entity; RagionprineVane is set
                    // separately because it is read from the related anagrafica record rather than
                    // from clifor itself.
                    GestioneDB.CopiaProprieta<Libreria.Model.clifor, Clifor>(item, cliforM);
                    cliforM.RagionprineVane = item.anagrafica.RagionprineVane;
                    listaclifor.Add(cliforM);
                }

                listacanali = new ObservableCollection<Canali>();
                // No filter here: every channel row is copied, whatever its Tipo.
                var lstysx = dbcontxt.canali;
                foreach (var item in lstysx)
                {
                    Canali canaleM = new Canali();
                    GestioneDB.CopiaProprieta<Libreria.Model.canali, Canali>(item, canaleM);
                    listacanali.Add(canaleM);
                }

                listacontratti = new ObservableCollection<Tabelle>();
                var lstcontratti = dbcontxt.ctrhotel;
                foreach (var item in lstcontratti)
                {
                    Tabelle contrattoM = new Tabelle();
                    // Only these two fields are copied by hand, and no generic property copy is
                    // used for contracts.
                    contrattoM.Id = item.Id;
                    contrattoM.Descrizione = item.Descrizione;
                    listacontratti.Add(contrattoM);
                }
            }
        }
        /// <summary>
        /// Metodi per caricamento filtri di ricerca
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            // Unlike the other lookups, structures are not cached: every call opens a context and
            // reads the table again.
            ObservableCollection<Strutturericettive> listastrutture = new ObservableCollection<Strutturericettive>();

            using (var dbcontxt = new LibreriaDBContext())
            {
                var lstx = dbcontxt.strutturericettive;
                foreach (var item in lstx)
                {
                    Strutturericettive strutturaM = new Strutturericettive();
                    GestioneDB.CopiaProprieta<Libreria.Model.strutturericettive, Strutturericettive>(item, strutturaM);
                    listastrutture.Add(strutturaM);
                }
            }

            return listastrutture;
        }

        internal ObservableCollection<Clifor> CaricaClifor()
        {
            // Returns the cached list itself and not a copy, so a change a caller makes to it is
            // also seen by the data methods' CodiceClifor lookups.
            return listaclifor;
        }

        internal ObservableCollection<Canali> CaricaCanali(string tipo)
        {
            // Filters the cached list by an exact, case-sensitive match on Tipo into a new
            // collection, so the Insert below leaves listacanali untouched.
            ObservableCollection<Canali> lstcanaliwithparams = new ObservableCollection<Canali>(listacanali.Where(x => x.Tipo == tipo));
            // The leading blank entry gives the user a "no choice" option; the data methods skip a
            // channel or market filter when it is null or its Id is 0.
            lstcanaliwithparams.Insert(0, new Canali());
            return lstcanaliwithparams;
        }

        internal ObservableCollection<Tabelle> CaricaContratti()
        {
            // Sorted by description into a new collection, then a blank entry goes first; the data
            // methods ignore contrattofiltro when it is null or its Id is 0.
            ObservableCollection<Tabelle> lstcontratti = new ObservableCollection<Tabelle>(listacontratti.OrderBy(x => x.Descrizione));
            lstcontratti.Insert(0, new Tabelle());
            return lstcontratti;
        }
        /// <summary>
        /// Metodo per caricamento dati
        /// </summary>
        internal ObservableCollection<StampaDettaglio> CaricaDati(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro, bool swescludiopzioni, bool swincludila, string tipodate, string packagefiltro, string arrangiamentofiltro, Tabelle contrattofiltro, bool swescludigruppi, bool swsologruppi, bool swscorporoiva, bool swscorporoquote)
        {
            // A new provider and view model on each call; the view model holds per-booking state
            // (ItemCorrente, ListaComponentiCalcolo) that the loop overwrites for each booking, so
            // bookings are processed one at a time.
            PrenotazioniProvider prenotazioniprovider = new PrenotazioniProvider();
            PrenotazioniVVM prenotazioniviewmodel = new PrenotazioniVVM(prenotazioniprovider);

            // Rows are collected here unsorted and copied into a sorted collection at the end.
            ObservableCollection<StampaDettaglio> lstdett = new ObservableCollection<StampaDettaglio>();

            using (var dbcontxt = new LibreriaDBContext())
            {
                var lstxx = dbcontxt.prenotazioni.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura &&
                        (
                            (tipodate == "P" && ((Tpren.DataInizio <= datafine) && (Tpren.DataFine >= datainizio))) ||
                            ((tipodate == "A" && (Tpren.DataInizio >= datainizio && Tpren.DataInizio <= datafine))) ||
                            ((tipodate == "I" && (Tpren.DataPrenotazione >= datainizio && Tpren.DataPrenotazione <= datafine))) ||
                            ((tipodate == "U" && (Tpren.DataFine >= datainizio && Tpren.DataFine <= datafine)))
                        )
                        && Tpren.Stato != "CA" && Tpren.Stato != "CC" &&
                        (swincludila || Tpren.Stato != "LA")
                        ).Select(Tpren => new { prenotazione = Tpren });
                // The query stays an IQueryable, so each optional filter below becomes part of the
                // same SQL and nothing runs until the foreach. With swescludiopzioni, only
                // bookings without DataScadenza or with one before today remain.
                if (swescludiopzioni)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.DataScadenza == null || (x.prenotazione.DataScadenza < DateTime.Today));
                }
                if (swescludigruppi)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.swGruppoEffettivo == null || x.prenotazione.swGruppoEffettivo == false);
                }
                // If swescludigruppi and swsologruppi are both true, the two conditions exclude
                // each other and no booking remains.
                if (swsologruppi)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.swGruppoEffettivo == true);
                }
                // The customer filter applies whenever an object is passed, even one with Id 0,
                // while the channel, market and contract filters also require a non-zero Id.
                if(cliforfiltro != null)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                }
                if(canalefiltro != null && canalefiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                }
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                }
                // The package must match exactly; null or empty means no package filter.
                if (!string.IsNullOrEmpty(packagefiltro))
                {
                    lstxx = lstxx.Where(x => x.prenotazione.PackageNumber == packagefiltro);
                }
                if (contrattofiltro != null && contrattofiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdCtrHotel == contrattofiltro.Id);
                }

                // Enumerating runs the query. Only the Id and Stato of each row are used
                // afterwards, because the full booking is reloaded through PrenotazioniProvider.
                foreach(var item in lstxx)
                {
                    // A null result skips the booking with no row and no message.
                    Prenotazioni.Model.Prenotazioni itemcalcolo = prenotazioniprovider.GetPrenotazioneById(item.prenotazione.Id);
                    if (itemcalcolo != null)
                    {
                        // The view model works on bridator current item. It must be set before the
                        // guest-entry and forfait calls that use it.
                        prenotazioniviewmodel.ItemCorrente = itemcalcolo;

                        StampaDettaglio itemdett = new StampaDettaglio();
                        itemdett.Descrizione = itemcalcolo.Descrizione;
                        itemdett.DataArrivo = itemcalcolo.DataInizio;
                        itemdett.DataPartenza = itemcalcolo.DataFine;

                        itemdett.IdClifor = itemcalcolo.IdClifor;
                        itemdett.IdCanale = itemcalcolo.IdCanale;
                        // IsNullOrZero treats both null and 0 as no customer, so CodiceClifor
                        // stays unset in that case.
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdClifor))
                        {
                            Clifor? cliforItem = listaclifor.FirstOrDefault(x => x.Id == itemcalcolo.IdClifor);
                            if(cliforItem == null)
                            {
                                // A customer Id missing from listaclifor stops the whole load, for
                                // example a customer whose htlTipoCliente is null and who was left
                                // out at construction. A message names the booking's Progressivo,
                                // and the method returns null instead of a partial list, so
                                // callers must handle null.
                                MessageBox.Show("Verificare l'agenzia sulla prenotazione " + itemcalcolo.Progressivo.ToString(), InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Error);
                                return null;
                            }
                            itemdett.CodiceClifor = cliforItem.Codice;
                        }
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdCanale))
                            itemdett.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdMercato))
                            itemdett.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;

                        // Camera shows only the first room of the first detail line; a booking
                        // without detail lines or rooms leaves it empty.
                        if (itemcalcolo.ListaDettaglio.Count() != 0)
                        {
                            if (itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0)
                            {
                                itemdett.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;
                            }
                        }

                        // Copied straight from the reloaded booking, with no calculation.
                        itemdett.Progressivo = itemcalcolo.Progressivo;
                        itemdett.DataScadenza = itemcalcolo.DataScadenza;
                        itemdett.Voucher = itemcalcolo.Voucher;

                        // The counters start at zero because the loops below add to them across
                        // every detail line of the booking.
                        itemdett.Pax = 0;
                        itemdett.Presenze = 0;
                        itemdett.RoomNight = 0;
                        itemdett.Room = 0;

                        // Reset for each booking because the summing loop after the detail lines
                        // reads this list, and values left from the previous booking would be
                        // added again.
                        prenotazioniviewmodel.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                        // For state EA, the list starts with one component holding an empty charge
                        // list, before any guest entry or forfait.
                        if (itemcalcolo.Stato == "EA")
                        {
                            prenotazioniviewmodel.ListaComponentiCalcolo.Add(new Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Addebiti>() });
                        }

                        ObservableCollection<Prenotazionirisorse> lstcamere = new ObservableCollection<Prenotazionirisorse>();
                        foreach (var itemd in itemcalcolo.ListaDettaglio)
                        {
                            // DataPartenza is the departure day, so the last night counted is the
                            // day before. Example: arrival 10 and departure 14 count nights 10 to
                            // 13.
                            DateTime datapartenza = itemd.DataPartenza.AddDays(-1);
                            DateTime dataarrivo = itemd.DataArrivo;
                            bool swaccetta = true;
                            // In P mode the span is clipped to the range, and a detail line
                            // outside the range is skipped entirely; in the other modes every line
                            // counts in full.
                            if (tipodate == "P")
                            {
                                if (dataarrivo < datainizio)
                                    dataarrivo = datainizio;
                                if (datapartenza > datafine) datapartenza = datafine;

                                swaccetta = false;
                                // The test uses the unclipped dates. A line departing exactly on
                                // datainizio passes it, and its clipped span then gives a night
                                // count of 0.
                                if (itemd.DataPartenza >= datainizio && itemd.DataArrivo <= datafine) swaccetta = true;
                            }
                            if(swaccetta)
                            {
                                int conteggiogiorni = datapartenza.Subtract(dataarrivo).Days + 1;

                                // Only room entries with no start date, or starting on the line's
                                // arrival, are used; room entries with any other start date are
                                // ignored.
                                foreach (var itemcamera in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                                {
                                    // In P mode the range bounds are also passed to the guest
                                    // entry; the other modes pass only the line and the guest
                                    // number.
                                    if (tipodate == "P")
                                        prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti, datainizio, datafine);
                                    else
                                        prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti);

                                    // For each room, Pax adds its guests, Presenze adds guests
                                    // times nights, RoomNight adds the nights and Room adds one.
                                    // Example: 2 guests for 4 nights add 2, 8, 4 and 1.
                                    itemdett.Pax = itemdett.Pax + itemcamera.NumeroOspiti;
                                    itemdett.Presenze = itemdett.Presenze + (itemcamera.NumeroOspiti * conteggiogiorni);
                                    itemdett.RoomNight = itemdett.RoomNight + conteggiogiorni;
                                    itemdett.Room = itemdett.Room + 1;
                                }

                                // A room type with a null or zero guest number is skipped
                                // entirely, so it adds nothing to Room or RoomNight either.
                                foreach (var itemtipologia in itemd.ListaTipologie)
                                {
                                    if (!FunzioniNumeriche.IsNullOrZero(itemtipologia.NumeroOspiti))
                                    {
                                        // Quantita is the number of rooms of this type, and the
                                        // loop makes one guest entry per room.
                                        int tempoccupazione = (int)itemtipologia.NumeroOspiti;
                                        int aoccupazionetotale = itemtipologia.Quantita;
                                        // Guests are spread by dividing what is left by the rooms
                                        // left, so integer division loses no guest. Example: 5
                                        // guests in 2 rooms gives 5/2 = 2 first, then 3/1 = 3.
                                        for (int eltipo = 0; eltipo < itemtipologia.Quantita; eltipo++)
                                        {
                                            int ospitiquate = tempoccupazione / aoccupazionetotale;
                                            if (tipodate == "P")
                                                prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, ospitiquate, datainizio, datafine);
                                            else
                                                prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, ospitiquate);
                                            tempoccupazione = tempoccupazione - ospitiquate;
                                            aoccupazionetotale--;
                                        }

                                        // RoomNight adds Quantita times nights, while Room grows
                                        // by one for each room type whatever its Quantita.
                                        // Example: 5 guests in 2 rooms for 3 nights add Pax 5,
                                        // Presenze 15, RoomNight 6 and Room 1.
                                        itemdett.Pax = itemdett.Pax + itemtipologia.NumeroOspiti;
                                        itemdett.Presenze = itemdett.Presenze + (itemtipologia.NumeroOspiti * conteggiogiorni);
                                        itemdett.RoomNight = itemdett.RoomNight + (itemtipologia.Quantita * conteggiogiorni);
                                        itemdett.Room = itemdett.Room + 1;
                                    }
                                }

                                // Only flat-rate (F) charges are replayed through EffettuaForfait;
                                // other charge types on the line are not passed to the view model
                                // here.
                                foreach (var itemaddebito in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                                {
                                    prenotazioniviewmodel.EffettuaForfait(itemd, itemaddebito);
                                }

                                // Base (B) charges skip the view model. Their Valore, multiplied
                                // by Quantita when that is neither null nor zero, goes straight
                                // into ImportoServizi and Totale, with no discount, quota or VAT
                                // option applied. Example: Valore 20 and Quantita 3 add 60.
                                foreach (var itemaddebitobase in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "B"))
                                {
                                    decimal valoreaddebitobase = itemaddebitobase.Valore;
                                    if (!FunzioniNumeriche.IsNullOrZero(itemaddebitobase.Quantita))
                                        valoreaddebitobase = valoreaddebitobase * itemaddebitobase.Quantita;
                                    itemdett.ImportoServizi = FunzioniNumeriche.AggiungiValore(itemdett.ImportoServizi, valoreaddebitobase);
                                    itemdett.Totale = FunzioniNumeriche.AggiungiValore(itemdett.Totale, valoreaddebitobase);
                                }
                            }
                        }

                        // Sums every charge in the view model's components after all guest entries
                        // and forfaits for this booking are done.
                        foreach (var itemrisultato in prenotazioniviewmodel.ListaComponentiCalcolo)
                        {
                            foreach (var itemaddebito in itemrisultato.ListaAddebiti)
                            {
                                // In overlap mode a charge counts only if bridator delivery date is
                                // inside the range. In the other modes every charge counts.
                                if (tipodate != "P" || (itemaddebito.DataErogazione >= datainizio && itemaddebito.DataErogazione <= datafine))
                                {
                                    // The order matters: the discount comes off first, then
                                    // quotas, then VAT, then the value is multiplied by Quantita.
                                    // Quotas and VAT therefore act on the single unit. Example:
                                    // Valore 100, Sconto 10, quotas 15, no VAT, Quantita 3 gives
                                    // (100-10-15)*3 = 225.
                                    decimal valore = itemaddebito.Valore - itemaddebito.Sconto;
                                    // Quotas are removed only from services of type A, and
                                    // DataAddebito.Value needs these charges to carry a charge
                                    // date.
                                    if(swscorporoquote && itemaddebito.Servizio.htlTipoServizio == "A")
                                    {
                                        decimal corpora_quote = ScorporoQuote(itemaddebito.DataAddebito.Value, itemaddebito.Servizio.Id, itemaddebito.NumeroOspiti);
                                        valore = valore - corpora_quote;
                                    }
                                    if (swscorporoiva)
                                        valore = CalcoloScorporoIVA(valore, itemaddebito.Servizio);
                                    // A Quantita of 0 leaves the single-unit value as it is rather
                                    // than zeroing it.
                                    if (itemaddebito.Quantita != 0)
                                        valore = valore * itemaddebito.Quantita;
                                    // Type A services go to ImportoSoggiorno and set Arrangiamento
                                    // to the first such service code met; all other services go to
                                    // ImportoServizi, and Totale receives both.
                                    if (itemaddebito.Servizio.htlTipoServizio == "A")
                                    {
                                        itemdett.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(itemdett.ImportoSoggiorno, valore);
                                        if (string.IsNullOrEmpty(itemdett.Arrangiamento))
                                        {
                                            itemdett.Arrangiamento = itemaddebito.Servizio.Codice;
                                        }
                                    }
                                    else
                                        itemdett.ImportoServizi = FunzioniNumeriche.AggiungiValore(itemdett.ImportoServizi, valore);
                                    itemdett.Totale = FunzioniNumeriche.AggiungiValore(itemdett.Totale, valore);
                                }
                            }
                        }
                        // The arrangement filter compares both sides with ToUpper, so case is
                        // ignored; a booking without any type A service never matches a non-empty
                        // filter. A row is kept when tipodate is I, or the booking is not EA and
                        // has presences, or Totale is non-zero.
                        if (string.IsNullOrEmpty(arrangiamentofiltro) || (!string.IsNullOrEmpty(itemdett.Arrangiamento) && itemdett.Arrangiamento.ToUpper() == arrangiamentofiltro.ToUpper()))
                            if ((tipodate == "I" || (item.prenotazione.Stato != "EA" && !FunzioniNumeriche.IsNullOrZero(itemdett.Presenze))) || !FunzioniNumeriche.IsNullOrZero(itemdett.Totale))
                                lstdett.Add(itemdett);
                    }
                }
            }

            // OrderBy is stable, so rows with the same arrival date keep the order in which the
            // query returned them.
            ObservableCollection<StampaDettaglio> lsts = new ObservableCollection<StampaDettaglio>(lstdett.OrderBy(o => o.DataArrivo));
            return lsts;
        }
        /// <summary>
        /// Recupera il valore totale delle quote se presenti nel servizio
        /// </summary>
        private decimal ScorporoQuote(DateTime giorno, int idservizio, int numeroospiti)
        {
            // Returns 0 when the service is not found, has no quota sets, or has none starting on
            // or before the given day.
            decimal totalequote = 0;
            using (var dbcontxt = new LibreriaDBContext())
            {
                var setting = dbcontxt.articoli.Include("serviziquote").FirstOrDefault(x => x.Id == idservizio);
                if (setting != null && setting.serviziquote != null && setting.serviziquote.Count() != 0)
                {
                    // Picks the quota set in force on the charge day, which is the one with the
                    // latest DataDecorrenza not after giorno. Example: with sets starting on days
                    // 1 and 150, day 70 uses the set from day 1.
                    var quote = setting.serviziquote.Where(x => x.DataDecorrenza <= giorno).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                    if (quote != null)
                    {
                        // Slots 1 to 4 hold the four department quotas times guests, and slot 0
                        // holds their sum. Example: quotas 1, 2, 0, 3 with 2 guests give 2, 4, 0,
                        // 6 and a total of 12.
                        decimal[] quotareparti = new decimal[5];
                        quotareparti[1] = quote.QuotaReparto01.ToDecimal() * numeroospiti;
                        quotareparti[2] = quote.QuotaReparto02.ToDecimal() * numeroospiti;
                        quotareparti[3] = quote.QuotaReparto03.ToDecimal() * numeroospiti;
                        quotareparti[4] = quote.QuotaReparto04.ToDecimal() * numeroospiti;
                        quotareparti[0] = quotareparti[1] + quotareparti[2] + quotareparti[3] + quotareparti[4];
                        if (quotareparti[0] != (decimal)0)
                        {
                            totalequote = totalequote + quotareparti[0];
                        }
                    }
                }
            }
            return totalequote;
        }
        /// <summary>
        /// Calcola lo scorporo dell'IVA su una riga
        /// </summary>
        private decimal CalcoloScorporoIVA(decimal valoreorigine, Servizi servizio)
        {
            // The service's own VAT code is used unless swCodiceIvaServiziAlberghieri is true;
            // then the hotel-wide code from obvitix replaces it, even when that code is empty.
            decimal valore = valoreorigine;
            string? codiceiva = null;
            if (servizio.CodiceIva != null) codiceiva = servizio.CodiceIva;
            if (servizio.swCodiceIvaServiziAlberghieri == true) codiceiva = obvitix.CodiceIvaServiziAlberghieri;
            // Without a VAT code the value comes back unchanged; otherwise the tax from
            // Varie.CalcoloImposta, rounded to 2 decimals, is subtracted.
            if (!string.IsNullOrEmpty(codiceiva))
            {
                valore = valore - FunzioniNumeriche.Arrotonda(Varie.CalcoloImposta(valore, codiceiva, true), 2);
            }
            return valore;
        }
        /// <summary>
        /// Metodo per caricamento dati
        /// </summary>
        internal ObservableCollection<StampaDettaglio> CaricaDatiFatturato(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro, bool swescludiopzioni, bool swincludila, string tipodate, string packagefiltro, Tabelle contrattofiltro, bool swescludigruppi, bool swsologruppi)
        {
            // Same filters and per-booking replay as CaricaDati, with these differences: no U date
            // mode (it matches nothing), no arrangement filter, no quota or VAT removal and no B
            // charges, and deposits are subtracted from Totale.
            PrenotazioniProvider prenotazioniprovider = new PrenotazioniProvider();
            PrenotazioniVVM prenotazioniviewmodel = new PrenotazioniVVM(prenotazioniprovider);

            ObservableCollection<StampaDettaglio> lstdett = new ObservableCollection<StampaDettaglio>();

            using (var dbcontxt = new LibreriaDBContext())
            {
                var lstxx = dbcontxt.prenotazioni.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura &&
                        (
                            (tipodate == "P" && ((Tpren.DataInizio <= datafine) && (Tpren.DataFine >= datainizio))) ||
                            ((tipodate == "A" && (Tpren.DataInizio >= datainizio && Tpren.DataInizio <= datafine))) ||
                            ((tipodate == "I" && (Tpren.DataPrenotazione >= datainizio && Tpren.DataPrenotazione <= datafine)))
                        )
                        && Tpren.Stato != "CA" && Tpren.Stato != "CC" &&
                        (swincludila || Tpren.Stato != "LA")
                        ).Select(Tpren => new { prenotazione = Tpren });
                // Each optional filter below behaves exactly as in CaricaDati, including the empty
                // result when both group switches are true.
                if (swescludiopzioni)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.DataScadenza == null || (x.prenotazione.DataScadenza < DateTime.Today));
                }
                if (swescludigruppi)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.swGruppoEffettivo == null || x.prenotazione.swGruppoEffettivo == false);
                }
                if (swsologruppi)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.swGruppoEffettivo == true);
                }
                if (cliforfiltro != null)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                }
                if (canalefiltro != null && canalefiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                }
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                }
                if (!string.IsNullOrEmpty(packagefiltro))
                {
                    lstxx = lstxx.Where(x => x.prenotazione.PackageNumber == packagefiltro);
                }
                if (contrattofiltro != null && contrattofiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdCtrHotel == contrattofiltro.Id);
                }

                foreach (var item in lstxx)
                {
                    Prenotazioni.Model.Prenotazioni itemcalcolo = prenotazioniprovider.GetPrenotazioneById(item.prenotazione.Id);
                    if (itemcalcolo != null)
                    {
                        prenotazioniviewmodel.ItemCorrente = itemcalcolo;

                        StampaDettaglio itemdett = new StampaDettaglio();
                        itemdett.Descrizione = itemcalcolo.Descrizione;
                        itemdett.DataArrivo = itemcalcolo.DataInizio;
                        itemdett.DataPartenza = itemcalcolo.DataFine;

                        itemdett.IdClifor = itemcalcolo.IdClifor;
                        itemdett.IdCanale = itemcalcolo.IdCanale;
                        // Unlike CaricaDati, a customer Id missing from listaclifor makes First
                        // throw here, instead of showing a message and returning null.
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdClifor)) itemdett.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdCanale)) itemdett.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdMercato)) itemdett.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;

                        if (itemcalcolo.ListaDettaglio.Count() != 0)
                        {
                            if (itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0)
                            {
                                itemdett.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;
                            }
                        }

                        itemdett.Progressivo = itemcalcolo.Progressivo;
                        itemdett.DataScadenza = itemcalcolo.DataScadenza;
                        itemdett.Voucher = itemcalcolo.Voucher;

                        itemdett.Pax = 0;
                        itemdett.Presenze = 0;
                        itemdett.RoomNight = 0;
                        itemdett.Room = 0;

                        prenotazioniviewmodel.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                        if (itemcalcolo.Stato == "EA")
                        {
                            prenotazioniviewmodel.ListaComponentiCalcolo.Add(new Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Addebiti>() });
                        }

                        ObservableCollection<Prenotazionirisorse> lstcamere = new ObservableCollection<Prenotazionirisorse>();
                        foreach (var itemd in itemcalcolo.ListaDettaglio.Where(x => x.DataPartenza >= datainizio && x.DataArrivo <= datafine))
                        {
                            DateTime datapartenza = itemd.DataPartenza.AddDays(-1);
                            DateTime dataarrivo = itemd.DataArrivo;
                            if (tipodate == "P")
                            {
                                if (dataarrivo < datainizio)
                                    dataarrivo = datainizio;
                                if (datapartenza > datafine) datapartenza = datafine;
                            }
                            // Same inclusive count as in CaricaDati; here it applies to every line
                            // that passed the overlap filter.
                            int conteggiogiorni = datapartenza.Subtract(dataarrivo).Days + 1;

                            foreach (var itemcamera in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                            {
                                if (tipodate == "P")
                                    prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti, datainizio, datafine);
                                else
                                    prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti);

                                itemdett.Pax = itemdett.Pax + itemcamera.NumeroOspiti;
                                itemdett.Presenze = itemdett.Presenze + (itemcamera.NumeroOspiti * conteggiogiorni);
                                itemdett.RoomNight = itemdett.RoomNight + conteggiogiorni;
                                itemdett.Room = itemdett.Room + 1;
                            }

                            foreach (var itemtipologia in itemd.ListaTipologie)
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(itemtipologia.NumeroOspiti))
                                {
                                    int tempoccupazione = (int)itemtipologia.NumeroOspiti;
                                    int aoccupazionetotale = itemtipologia.Quantita;
                                    for (int eltipo = 0; eltipo < itemtipologia.Quantita; eltipo++)
                                    {
                                        int ospitiquate = tempoccupazione / aoccupazionetotale;
                                        if (tipodate == "P")
                                            prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, ospitiquate, datainizio, datafine);
                                        else
                                            prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, ospitiquate);
                                        tempoccupazione = tempoccupazione - ospitiquate;
                                        aoccupazionetotale--;
                                    }

                                    itemdett.Pax = itemdett.Pax + itemtipologia.NumeroOspiti;
                                    itemdett.Presenze = itemdett.Presenze + (itemtipologia.NumeroOspiti * conteggiogiorni);
                                    itemdett.RoomNight = itemdett.RoomNight + (itemtipologia.Quantita * conteggiogiorni);
                                    itemdett.Room = itemdett.Room + 1;
                                }
                            }

                            foreach (var itemaddebito in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                            {
                                prenotazioniviewmodel.EffettuaForfait(itemd, itemaddebito);
                            }
                        }

                        foreach (var itemrisultato in prenotazioniviewmodel.ListaComponentiCalcolo)
                        {
                            foreach (var itemaddebito in itemrisultato.ListaAddebiti)
                            {
                                if (tipodate != "P" || (itemaddebito.DataErogazione >= datainizio && itemaddebito.DataErogazione <= datafine))
                                {
                                    // The discount comes off first, then the value is multiplied
                                    // by Quantita when that is non-zero. Example: Valore 80,
                                    // Sconto 5 and Quantita 2 add 150.
                                    decimal valore = itemaddebito.Valore - itemaddebito.Sconto;
                                    if (itemaddebito.Quantita != 0)
                                        valore = valore * itemaddebito.Quantita;
                                    if (itemaddebito.Servizio.htlTipoServizio == "A")
                                    {
                                        itemdett.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(itemdett.ImportoSoggiorno, valore);
                                        if (string.IsNullOrEmpty(itemdett.Arrangiamento))
                                        {
                                            itemdett.Arrangiamento = itemaddebito.Servizio.Codice;
                                        }
                                    }
                                    else
                                        itemdett.ImportoServizi = FunzioniNumeriche.AggiungiValore(itemdett.ImportoServizi, valore);
                                    itemdett.Totale = FunzioniNumeriche.AggiungiValore(itemdett.Totale, valore);
                                }
                            }
                        }

                        // Every deposit is summed into Acconto and subtracted from Totale,
                        // whatever the date mode. Example: charges 500 and deposits 200 and 100
                        // give Acconto 300 and Totale 200.
                        foreach (var itemacconto in itemcalcolo.ListaAcconti)
                        {
                            itemdett.Acconto = FunzioniNumeriche.AggiungiValore(itemdett.Acconto, itemacconto.Importo);
                            itemdett.Totale = FunzioniNumeriche.SottraiValore(itemdett.Totale, itemacconto.Importo);
                        }
                        if ((tipodate == "I" || (item.prenotazione.Stato != "EA" && !FunzioniNumeriche.IsNullOrZero(itemdett.Presenze))) || !FunzioniNumeriche.IsNullOrZero(itemdett.Totale))
                            lstdett.Add(itemdett);
                    }
                }
            }

            ObservableCollection<StampaDettaglio> lsts = new ObservableCollection<StampaDettaglio>(lstdett.OrderBy(o => o.DataArrivo));
            return lsts;
        }


        /// <summary>
        /// Metodo per caricamento dati
        /// </summary>
        internal ObservableCollection<StampaDettaglio> CaricaDatiEarlyBooking(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro, Canali canalefiltro, Canali mercatofiltro, bool swescludiopzioni, bool swincludila, string tipodate, string packagefiltro, Tabelle contrattofiltro, bool swescludigruppi, bool swsologruppi)
        {
            // Same filters and replay as CaricaDatiFatturato, but only type A service charges are
            // summed, no deposits are read, and only bookings with a non-zero early discount are
            // returned.
            PrenotazioniProvider prenotazioniprovider = new PrenotazioniProvider();
            PrenotazioniVVM prenotazioniviewmodel = new PrenotazioniVVM(prenotazioniprovider);

            ObservableCollection<StampaDettaglio> lstdett = new ObservableCollection<StampaDettaglio>();

            using (var dbcontxt = new LibreriaDBContext())
            {
                // Sets a 300-second timeout for commands run through this context, which covers
                // the booking query below.
                dbcontxt.Database.SetCommandTimeout(300);
                var lstxx = dbcontxt.prenotazioni.Where(Tpren => Tpren.IdStrutturaRicettiva == idstruttura &&
                        (
                            (tipodate == "P" && ((Tpren.DataInizio <= datafine) && (Tpren.DataFine >= datainizio))) ||
                            ((tipodate == "A" && (Tpren.DataInizio >= datainizio && Tpren.DataInizio <= datafine))) ||
                            ((tipodate == "I" && (Tpren.DataPrenotazione >= datainizio && Tpren.DataPrenotazione <= datafine)))
                        )
                        && Tpren.Stato != "CA" && Tpren.Stato != "CC" &&
                        (swincludila || Tpren.Stato != "LA")
                        ).Select(Tpren => new { prenotazione = Tpren });

                if (swescludiopzioni)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.DataScadenza == null || (x.prenotazione.DataScadenza < DateTime.Today));
                }
                if (swescludigruppi)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.swGruppoEffettivo == null || x.prenotazione.swGruppoEffettivo == false);
                }
                if (swsologruppi)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.swGruppoEffettivo == true);
                }
                if (cliforfiltro != null)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdClifor == cliforfiltro.Id);
                }
                if (canalefiltro != null && canalefiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdCanale == canalefiltro.Id);
                }
                if (mercatofiltro != null && mercatofiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdMercato == mercatofiltro.Id);
                }
                if (!string.IsNullOrEmpty(packagefiltro))
                {
                    lstxx = lstxx.Where(x => x.prenotazione.PackageNumber == packagefiltro);
                }
                if (contrattofiltro != null && contrattofiltro.Id != 0)
                {
                    lstxx = lstxx.Where(x => x.prenotazione.IdCtrHotel == contrattofiltro.Id);
                }
                // Each booking is reloaded and replayed one at a time, as in the other two data
                // methods.
                foreach (var item in lstxx)
                {
                    Prenotazioni.Model.Prenotazioni itemcalcolo = prenotazioniprovider.GetPrenotazioneById(item.prenotazione.Id);
                    if (itemcalcolo != null)
                    {
                        prenotazioniviewmodel.ItemCorrente = itemcalcolo;

                        StampaDettaglio itemdett = new StampaDettaglio();
                        itemdett.Descrizione = itemcalcolo.Descrizione;
                        itemdett.DataArrivo = itemcalcolo.DataInizio;
                        itemdett.DataPartenza = itemcalcolo.DataFine;

                        itemdett.IdClifor = itemcalcolo.IdClifor;
                        itemdett.IdCanale = itemcalcolo.IdCanale;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdClifor)) itemdett.CodiceClifor = listaclifor.First(x => x.Id == itemcalcolo.IdClifor).Codice;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdCanale)) itemdett.DescrizioneCanale = listacanali.First(x => x.Id == itemcalcolo.IdCanale).Descrizione;
                        if (!FunzioniNumeriche.IsNullOrZero(itemcalcolo.IdMercato)) itemdett.DescrizioneMercato = listacanali.First(x => x.Id == itemcalcolo.IdMercato).Descrizione;

                        if (itemcalcolo.ListaDettaglio.Count() != 0)
                        {
                            if (itemcalcolo.ListaDettaglio.First().ListaCamere.Count() != 0)
                            {
                                itemdett.Camera = itemcalcolo.ListaDettaglio.First().ListaCamere.First().CodiceRisorsa;
                            }
                        }

                        itemdett.Progressivo = itemcalcolo.Progressivo;
                        itemdett.DataScadenza = itemcalcolo.DataScadenza;
                        itemdett.Voucher = itemcalcolo.Voucher;

                        itemdett.Pax = 0;
                        itemdett.Presenze = 0;
                        itemdett.RoomNight = 0;
                        itemdett.Room = 0;

                        prenotazioniviewmodel.ListaComponentiCalcolo = new ObservableCollection<Prenotazionicomponenti>();
                        if (itemcalcolo.Stato == "EA")
                        {
                            prenotazioniviewmodel.ListaComponentiCalcolo.Add(new Prenotazionicomponenti() { ListaAddebiti = new ObservableCollection<Addebiti>() });
                        }

                        ObservableCollection<Prenotazionirisorse> lstcamere = new ObservableCollection<Prenotazionirisorse>();
                        // As in CaricaDatiFatturato, detail lines must overlap the range in every
                        // mode, and only P mode clips their nights.
                        foreach (var itemd in itemcalcolo.ListaDettaglio.Where(x => x.DataPartenza >= datainizio && x.DataArrivo <= datafine))
                        {
                            DateTime datapartenza = itemd.DataPartenza.AddDays(-1);
                            DateTime dataarrivo = itemd.DataArrivo;
                            if (tipodate == "P")
                            {
                                if (dataarrivo < datainizio)
                                    dataarrivo = datainizio;
                                if (datapartenza > datafine) datapartenza = datafine;
                            }
                            int conteggiogiorni = datapartenza.Subtract(dataarrivo).Days + 1;

                            foreach (var itemcamera in itemd.ListaCamere.Where(x => x.DataInizio == null || x.DataInizio == itemd.DataArrivo))
                            {
                                if (tipodate == "P")
                                    prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti, datainizio, datafine);
                                else
                                    prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, itemcamera.NumeroOspiti);

                                itemdett.Pax = itemdett.Pax + itemcamera.NumeroOspiti;
                                itemdett.Presenze = itemdett.Presenze + (itemcamera.NumeroOspiti * conteggiogiorni);
                                itemdett.RoomNight = itemdett.RoomNight + conteggiogiorni;
                                itemdett.Room = itemdett.Room + 1;
                            }

                            foreach (var itemtipologia in itemd.ListaTipologie)
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(itemtipologia.NumeroOspiti))
                                {
                                    int tempoccupazione = (int)itemtipologia.NumeroOspiti;
                                    int aoccupazionetotale = itemtipologia.Quantita;
                                    for (int eltipo = 0; eltipo < itemtipologia.Quantita; eltipo++)
                                    {
                                        int ospitiquate = tempoccupazione / aoccupazionetotale;
                                        if (tipodate == "P")
                                            prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, ospitiquate, datainizio, datafine);
                                        else
                                            prenotazioniviewmodel.EffettuaEntrataOspiti(itemd, ospitiquate);
                                        tempoccupazione = tempoccupazione - ospitiquate;
                                        aoccupazionetotale--;
                                    }

                                    itemdett.Pax = itemdett.Pax + itemtipologia.NumeroOspiti;
                                    itemdett.Presenze = itemdett.Presenze + (itemtipologia.NumeroOspiti * conteggiogiorni);
                                    itemdett.RoomNight = itemdett.RoomNight + (itemtipologia.Quantita * conteggiogiorni);
                                    itemdett.Room = itemdett.Room + 1;
                                }
                            }

                            foreach (var itemaddebito in itemd.ListaAddebiti.Where(x => x.TipoAddebito == "F"))
                            {
                                prenotazioniviewmodel.EffettuaForfait(itemd, itemaddebito);
                            }
                        }

                        foreach (var itemrisultato in prenotazioniviewmodel.ListaComponentiCalcolo)
                        {
                            foreach (var itemaddebito in itemrisultato.ListaAddebiti)
                            {
                                if (tipodate != "P" || (itemaddebito.DataErogazione >= datainizio && itemaddebito.DataErogazione <= datafine))
                                {
                                    decimal valore = itemaddebito.Valore - itemaddebito.Sconto;
                                    // The early discount is taken for a single unit and is
                                    // multiplied by Quantita together with the value when Quantita
                                    // is non-zero.
                                    decimal valoresouthoscount = itemaddebito.ScontoEarly;
                                    if (itemaddebito.Quantita != 0)
                                    {
                                        valore = valore * itemaddebito.Quantita;
                                        valoresouthoscount = valoresouthoscount * itemaddebito.Quantita;

                                    }
                                    // Charges for services of any other type are skipped here, so
                                    // ImportoServizi is never filled and Totale holds stay charges
                                    // only.
                                    if (itemaddebito.Servizio.htlTipoServizio == "A")
                                    {
                                        // ImportoSoggiorno gets the net value plus the early
                                        // discount, while Totale gets only the net value. Example:
                                        // Valore 100, Sconto 10, ScontoEarly 15 and Quantita 2
                                        // give ImportoSoggiorno 210, Totale 180 and ScontoEarly
                                        // 30.
                                        itemdett.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(itemdett.ImportoSoggiorno, valore);
                                        itemdett.ImportoSoggiorno = FunzioniNumeriche.AggiungiValore(itemdett.ImportoSoggiorno, valoresouthoscount);
                                        if (string.IsNullOrEmpty(itemdett.Arrangiamento))
                                        {
                                            itemdett.Arrangiamento = itemaddebito.Servizio.Codice;
                                        }
                                        itemdett.ScontoEarly = FunzioniNumeriche.AggiungiValore(itemdett.ScontoEarly, valoresouthoscount);
                                        itemdett.Totale = FunzioniNumeriche.AggiungiValore(itemdett.Totale, valore);
                                    }
                                }
                            }
                        }
                        // Same keep rule as the other methods; the rows kept here are filtered
                        // again below.
                        if ((tipodate == "I" || (item.prenotazione.Stato != "EA" && !FunzioniNumeriche.IsNullOrZero(itemdett.Presenze))) || !FunzioniNumeriche.IsNullOrZero(itemdett.Totale))
                            lstdett.Add(itemdett);
                    }
                }
            }

            // Only rows whose summed ScontoEarly is non-zero remain, sorted by arrival date.
            ObservableCollection<StampaDettaglio> lsts = new ObservableCollection<StampaDettaglio>(lstdett.Where(x=>x.ScontoEarly != default(decimal)).OrderBy(o => o.DataArrivo));
            return lsts;
        }
     }
}
