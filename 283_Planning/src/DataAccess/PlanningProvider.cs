/*
 * Loads the room-planning data and applies edits made on it. CaricaDatiIniziali fills cached lists
 * of properties, room features, room types and channels from the database. CaricaDatiPlanning then
 * keeps the rooms that pass the filters and turns their room rows (prenotazionirisorse) into
 * Prenotazione blocks through leggiprenotazioni, and the getters hand these cached collections to
 * callers. The editing methods move, split, swap, lengthen, recolour or delete room rows. Each
 * opens its own LibreriaDBContext, saves, and starts a separate thread that calls AggiornaStorico
 * for every affected booking. CaricaDatiIniziali should run before CaricaDatiPlanning, because the
 * feature filter and the channel prefix read the lists it fills; changing a room can also write
 * request files to a shared folder and send check-out, check-in and room-update messages to
 * external services.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.IO;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Threading;
using System.Threading.Tasks;
using System.Windows;
using System.Xml.Linq;
using System.Xml.Serialization;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaHotel;
using LibreriaHotel.DataAccess;
using LibreriaHotel.Model;
using LibreriaWS;
using Microsoft.EntityFrameworkCore;
using Newtonsoft.Json;
using Planning.Model;

namespace Planning.DataAccess
{
    public partial class PlanningProvider
    {

        string stringaconnessionedb;

        /// <summary>
        /// Room types of Tipo "C", each with its own feature list. The first entry is a blank type;
        /// CaricaDatiPlanning ignores entries whose Id is 0 when it reads the selection.
        /// </summary>
        ObservableCollection<Tipologierisorse> listatipologie = new ObservableCollection<Tipologierisorse>();
        /// <summary>
        /// Every room feature, shared by reference with the feature lists of listatipologie. It
        /// also starts with a blank entry.
        /// </summary>
        ObservableCollection<Caratteristicherisorse> listacaratteristiche = new ObservableCollection<Caratteristicherisorse>();
        /// <summary>
        /// Properties sorted by description. When there are at least two, a "TUTTE" entry with Id 0
        /// is put first, and CaricaDatiPlanning reads Id 0 as every property.
        /// </summary>
        ObservableCollection<StrutturaRicettiva> listastrutture = new ObservableCollection<StrutturaRicettiva>();

        /// <summary>
        /// Replaced by a new instance on each CaricaDatiPlanning call, so a collection taken
        /// earlier from GetPrenotazioni keeps the old blocks.
        /// </summary>
        ObservableCollection<Prenotazione> listaprenotazioni = new ObservableCollection<Prenotazione>();

        /// <summary>
        /// Also replaced by each CaricaDatiPlanning call; GetCamere only ever hands out sorted
        /// copies of it.
        /// </summary>
        ObservableCollection<Camera> listacamere = new ObservableCollection<Camera>();

        /// <summary>
        /// Rebuilt from scratch by every GetRaggruppamenti call.
        /// </summary>
        ObservableCollection<int?> listaraggruppamenti = new ObservableCollection<int?>();

        /// <summary>
        /// General hotel data, read when the provider is built and read again at the end of
        /// CaricaDatiIniziali. leggiprenotazioni takes the booking colours and the channel-prefix
        /// flag from it, and the web-service methods take IdURW from it.
        /// </summary>
        public LibreriaHotel.Model.Obvitix obvitix = VarieHotel.GetObviTix();

        /// <summary>
        /// Channels of Tipo "C", looked up by Id in leggiprenotazioni to put their short code
        /// before a booking's name.
        /// </summary>
        ObservableCollection<Canali> listacanali = new ObservableCollection<Canali>();

        /// <summary>
        /// Refills the cached lists in place, with Clear and Add, so controls bound to the
        /// instances returned by the getters see the new contents. All reads go through one context
        /// that is disposed at the end.
        /// </summary>
        public void CaricaDatiIniziali()
        {

            listacaratteristiche.Clear();
            // The blank first entry gives pickers an empty choice.
            listacaratteristiche.Add(new Caratteristicherisorse());

            listatipologie.Clear();
            listatipologie.Add(new Tipologierisorse());

            // No blank entry here; the "TUTTE" entry below takes that place when there is more
            // than one property.
            listastrutture.Clear();

            using (LibreriaDBContext conn = new LibreriaDBContext())
            {

                foreach (Libreria.Model.strutturericettive r in conn.strutturericettive.OrderBy(x=>x.Descrizione))
                {
                    StrutturaRicettiva st = new StrutturaRicettiva()
                    {
                        Id = r.Id,
                        Descrizione = r.Descrizione,
                        Ordine = r.Ordine
                    };
                    listastrutture.Add(st);
                }
                // Example: with one property the list holds only it; with three, it holds four
                // entries, "TUTTE" (Id 0) followed by the three sorted by description.
                if (listastrutture.Count() > 1)
                    listastrutture.Insert(0, new StrutturaRicettiva() { Id = 0, Descrizione = "TUTTE" });

                // Features are added unselected, so any selection made before a reload is lost.
                foreach (caratteristicherisorse r in conn.caratteristicherisorse.OrderBy(x => x.Descrizione))
                {
                    Caratteristicherisorse ct = new Caratteristicherisorse()
                    {
                        Selezionato = false,
                        Id = r.Id,
                        Descrizione = r.Descrizione
                    };
                    listacaratteristiche.Add(ct);
                }
                // Only types of Tipo "C" are loaded, sorted by Ordine and then by Codice. A
                // missing bed count becomes 0, and each type gets an empty feature list that the
                // link rows below fill in.
                foreach (tipologierisorse r in conn.tipologierisorse.Where(x => x.Tipo == "C").OrderBy(x => x.Ordine).ThenBy(x => x.Codice))
                {
                    Tipologierisorse risorsa = new Tipologierisorse()
                    {
                        Id = r.Id,
                        Codice = r.Codice,
                        Descrizione = r.Descrizione,
                        NumeroLetti = r.NumeroLetti ?? 0,
                        Caratteristiche = new ObservableCollection<Caratteristicherisorse>()
                    };
                    listatipologie.Add(risorsa);
                }

                // Each link row adds the shared feature instance to bridator room type's list.
                foreach (tipologierisorsecaratteristiche risorsacarat in conn.tipologierisorsecaratteristiche)
                {
                    Tipologierisorse risorsa = listatipologie.FirstOrDefault(x => x.Id == risorsacarat.IdTipologiaRisorsa);
                    risorsa.Caratteristiche.Add(listacaratteristiche.FirstOrDefault(x => x.Id == risorsacarat.IdCaratteristicaRisorsa));
                }

                // Channels are cleared and reloaded with the rest, keeping only those of Tipo "C".
                listacanali.Clear();
                foreach (canali item in conn.canali.Where(x => x.Tipo == "C"))
                {
                    Canali canaleElemento = new Canali()
                    {
                        Id = item.Id,
                        Descrizione = item.Descrizione,
                        Tipo = item.Tipo,
                        Sigla = item.Sigla
                    };
                    listacanali.Add(canaleElemento);
                }

                // Read again here so that colour and channel-prefix settings changed since
                // construction take effect on the next planning load.
                obvitix = VarieHotel.GetObviTix();
            }
        }

        /// <summary>
        /// Turns a booking state code into the label shown on the planning. The label starts as
        /// "Confermata", so null and any code not listed below (for example "CA") also show as
        /// "Confermata".
        /// </summary>
        string dimmistato(string stato)
        {
            string sdescrstato = "Confermata";

            switch (stato)
            {
                case "CO":
                    sdescrstato = "Confermata";
                    break;
                case "LA":
                    sdescrstato = "Lista Attesa";
                    break;
                case "AC":
                    sdescrstato = "Attesa Caparra";
                    break;
                case "CK":
                    sdescrstato = "Check-in completo";
                    break;
                case "CC":
                    sdescrstato = "Camera chiusa";
                    break;
                case "OP":
                    sdescrstato = "Attesa conferma";
                    break;
            }
            return sdescrstato;
        }

        /// <summary>
        /// The number of days the planning shows, taken from fresh general data on every call
        /// rather than from the cached obvitix. When NumeroGiorniPlanning is null the answer is 99;
        /// callers cast the result to int.
        /// </summary>
        public double getgiorniplanning()
        {
            Int32? intdautilizzare = VarieHotel.GetObviTix().NumeroGiorniPlanning;
            // The int? to double? conversion keeps null as null, so the default below still
            // applies.
            double? ddautilizzare = intdautilizzare;
            if (ddautilizzare == null)
                ddautilizzare = 99;
            return ddautilizzare.Value;
        }

        /// <summary>
        /// The highest Id in risorse, found by sorting on Id in descending order and taking the
        /// first row. The table must hold at least one row, because Id is read from the
        /// FirstOrDefault result without a check.
        /// </summary>
        public int GetLastIdRisorsa()
        {
            Int32 lastidrisorsa = 0;
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                lastidrisorsa = (from z in conn.risorse
                                 orderby z.Id descending
                                 select z).FirstOrDefault().Id;
            }
            return lastidrisorsa;
        }

        /// <summary>
        /// Loads the planning for the configured number of days, with no grouping or feature
        /// filter.
        /// </summary>
        public void CaricaDatiPlanning(DateTime datainizio, int idStrutturaRicettiva,
            ObservableCollection<Tipologierisorse> tipologie)
        {
            CaricaDatiPlanning(datainizio, idStrutturaRicettiva, tipologie, null, null, null);

        }

        /// <summary>
        /// As the full overload, with no grouping or feature filter. A null alladata means the
        /// configured number of days.
        /// </summary>
        public void CaricaDatiPlanning(DateTime datainizio, int idStrutturaRicettiva, ObservableCollection<Tipologierisorse> tipologie, DateTime? alladata)
        {
            CaricaDatiPlanning(datainizio, idStrutturaRicettiva, tipologie, alladata, null, null);
        }


        /// <summary>
        /// The Id of the room whose Codice matches exactly. Matching is case-sensitive here, unlike
        /// the ToUpper comparisons elsewhere in the file, and First throws
        /// InvalidOperationException when no room has the code.
        /// </summary>
        int GetIdCamera(string codicerisorsa)
        {

            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                Libreria.Model.risorse camera = conn.risorse.First(x => x.Codice == codicerisorsa);
                return camera.Id;
            }
        }

        /// <summary>
        /// Returns the cached instance itself, so later CaricaDatiIniziali calls change what the
        /// caller holds.
        /// </summary>
        public ObservableCollection<Tipologierisorse> GetTipologie()
        {
            return listatipologie;
        }

        public ObservableCollection<StrutturaRicettiva> GetStrutture()
        {
            return listastrutture;
        }

        public ObservableCollection<Caratteristicherisorse> GetCaratteristiche()
        {
            return listacaratteristiche;
        }

        /// <summary>
        /// The distinct group numbers of the Tipo "C" rooms of one property, with a leading null
        /// that means no group filter in CaricaDatiPlanning. Unlike CaricaDatiPlanning, an Id of 0
        /// is not read as every property here; it is compared as given.
        /// </summary>
        public ObservableCollection<int?> GetRaggruppamenti(int? idStrutturaRicettiva)
        {
            listaraggruppamenti = new ObservableCollection<int?>();
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {

                var query = from item in conn.risorse
                            join tipolris in conn.tipologierisorse on item.IdTipologieRisorse equals tipolris.Id
                            where item.IdStrutturaRicettiva == idStrutturaRicettiva
                            && tipolris.Tipo == "C"
                            select new { item, tipolris };

                // Rooms with no Raggruppamento are mapped to group 0, so ungrouped rooms appear in
                // the list as group 0 and not as null.
                List<Camera> listatemp = query.Select(x => new Camera
                {
                    Id = x.item.Id,
                    Codice = x.item.Codice,
                    Descrizione = x.item.Descrizione,
                    IdStrutturaRicettiva = x.item.IdStrutturaRicettiva,
                    Ordine = x.item.OrdinePlanning == null ? 0 : Convert.ToInt32(x.item.OrdinePlanning),
                    Raggruppamento = x.item.Raggruppamento == null ? 0 : Convert.ToInt32(x.item.Raggruppamento),
                    Tipologia = x.item.Descrizione == null || x.item.Descrizione == string.Empty || InfoGlobali.LicenzaUso == "838" || InfoGlobali.LicenzaUso == "609" ? x.tipolris.Codice : x.item.Descrizione,
                    IdTipologia = x.item.IdTipologieRisorse.Value,
                    ColoreTipologia = x.tipolris.Colore,
                    ColoreRisorsa = x.item.Colore
                }).ToList();

                // Example: rooms with groups null, 2, 1 and 2 become 0, 2, 1 and 2, which give 0,
                // 1, 2 after Distinct and OrderBy; the Insert below then makes the list null, 0,
                // 1, 2.
                listaraggruppamenti = new ObservableCollection<int?>(listatemp.Select(x => x.Raggruppamento).Distinct().OrderBy(x => x));
                listaraggruppamenti.Insert(0, null);
                return listaraggruppamenti;
            }
        }

        /// <summary>
        /// Returns a new collection sorted by Ordine, then Raggruppamento, then Codice, so adding
        /// or removing items in it never changes listacamere.
        /// </summary>
        public ObservableCollection<Camera> GetCamere()
        {
            return new ObservableCollection<Camera>(listacamere.OrderBy(x => x.Ordine).ThenBy(x => x.Raggruppamento).ThenBy(x => x.Codice));
        }

        /// <summary>
        /// Returns the collection built by the last CaricaDatiPlanning call, or an empty one before
        /// the first call.
        /// </summary>
        public ObservableCollection<Prenotazione> GetPrenotazioni()
        {
            return listaprenotazioni;
        }

        public LibreriaHotel.Model.Obvitix DatiGeneraliHotel()
        {
            return obvitix;
        }

        /// <summary>
        /// True when VarieHotel.ControlloRisorsa reports that the room cannot be given to the
        /// booking for the period; the four arguments are passed through in the same order.
        /// </summary>
        public bool IsPrenotazioneConcorrente(int idprenotazione, int idrisorsa, DateTime datainizio, DateTime datafine)
        {
            return !VarieHotel.ControlloRisorsa(idprenotazione, idrisorsa, datainizio, datafine);
        }

        /// <summary>
        /// Gives a room row (idprenotazione is a prenotazionirisorse Id, not a booking Id) a new
        /// room. The room is changed without any availability check in this method, so callers
        /// check it first.
        /// </summary>
        internal void SpostaPrenotazione(int idprenotazione, int idnuovacamera)
        {
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                Libreria.Model.prenotazionirisorse prenotazionerisorsa = conn.prenotazionirisorse.FirstOrDefault(x => x.Id == idprenotazione);
                prenotazionerisorsa.IdRisorsa = idnuovacamera;
                // The booking Id is read through the row's line before saving, because the history
                // thread needs it.
                int idprenstorico = conn.prenotazionidettaglio.FirstOrDefault(z => z.Id == prenotazionerisorsa.IdPrenotazioniDettaglio).IdPrenotazione.Value;
                conn.SaveChanges();
                // The thread is started after SaveChanges, and the lambda captures only the int,
                // so disposing the context at the end of the using does not affect it.
                System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(idprenstorico));
                t1.Start();
            }
        }

        /// <summary>
        /// Sets the end of a room row to datafine and brings the daily charges of its guests in
        /// line with the new end. When the row's line holds other rooms, a new line is made for
        /// this row alone, carrying copies of the charge templates; otherwise the line is edited in
        /// place. Unpaid charges of the row's guests dated on or after datafine are deleted, and
        /// missing ones up to the new last night are added.
        /// </summary>
        public void AggiornaPermanenza(int idprenotazionerisorsa, DateTime datafine)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // One query loads the row, its guests with their components, its line with the
                // booking, the line's charge templates with their charges, and every room row of
                // the line.
                var query = from Tpreris in DNROC.prenotazionirisorse
                            where Tpreris.Id == idprenotazionerisorsa
                            select new
                            {
                                prenotazionirisorse = Tpreris,
                                prenotazionicomponentirisorse = (from Tprencompris in DNROC.prenotazionicomponentirisorse
                                                                 join Tprencomp in DNROC.prenotazionicomponenti on Tprencompris.IdPrenotazioniComponenti equals Tprencomp.Id
                                                                 where Tprencompris.IdPrenotazioniRisorse == Tpreris.Id
                                                                 select new
                                                                 {
                                                                     prenotazionicomponentirisorse = Tprencompris,
                                                                     prenotazionicomponenti = Tprencomp
                                                                 }).ToList(),
                                prenotazionidettaglio = (from Tprendett in DNROC.prenotazionidettaglio
                                                         join Tpren in DNROC.prenotazioni on Tprendett.IdPrenotazione equals Tpren.Id
                                                         where Tprendett.Id == Tpreris.IdPrenotazioniDettaglio
                                                         select new
                                                         {
                                                             prenotazionidettaglio = Tprendett,
                                                             prenotazioni = Tpren,
                                                             datiprenotazioniaddebiti = from prenotazioniaddebiti in Tprendett.prenotazioniaddebiti
                                                                                        select new
                                                                                        {
                                                                                            prenotazioniaddebiti,
                                                                                            // questo select viene usato per tenere traccia
                                                                                            // di tutti gli addebiti e della loro quantità
                                                                                            // per poi cancellare quelli eventualmente rimanenti
                                                                                            // se non ve ne è più bisogno
                                                                                            addebiti = prenotazioniaddebiti.addebiti
                                                                                        },
                                                             prenotazionirisorse = DNROC.prenotazionirisorse.Where(z => z.IdPrenotazioniDettaglio == Tprendett.Id).ToList()
                                                         }).FirstOrDefault()
                            };
                // idprenotazionerisorsa must name an existing row, because risultato and its line
                // are used below without a null check.
                var risultato = query.FirstOrDefault();
                // The booking Id is used only for the history update at the end.
                int idprenotazione = risultato.prenotazionidettaglio.prenotazionidettaglio.IdPrenotazione.Value;
                // Both idprenstorico and idprenconfronto hold the original line Id. idprenordine
                // is later set to the line in use, and the comparison between the two detects a
                // split.
                Int32 idprenstorico = risultato.prenotazionirisorse.IdPrenotazioniDettaglio;
                DateTime datapartenzaultimacomponente = risultato.prenotazionidettaglio.prenotazionidettaglio.DataPartenza;
                Int32 idprenordine = risultato.prenotazionirisorse.IdPrenotazioniDettaglio;
                Int32 idprenconfronto = idprenstorico;
                DateTime alladatafine = datafine;
                prenotazionidettaglio prenotazionedadividere = risultato.prenotazionidettaglio.prenotazionidettaglio;

                // Example: a line holding rooms 101 and 102, with 102 being shortened, gets a new
                // line that copies the arrival, description, sold type, arrival time and meal of
                // the old one. With Id 0 it is inserted on the next save. A line holding only this
                // row is changed directly.
                if (risultato.prenotazionidettaglio.prenotazionirisorse.Count > 1)
                {
                    prenotazionedadividere = new prenotazionidettaglio()
                    {
                        DataArrivo = risultato.prenotazionidettaglio.prenotazionidettaglio.DataArrivo,
                        Descrizione = risultato.prenotazionidettaglio.prenotazionidettaglio.Descrizione,
                        IdCtrHotelTipologie = risultato.prenotazionidettaglio.prenotazionidettaglio.IdCtrHotelTipologie,
                        OraArrivo = risultato.prenotazionidettaglio.prenotazionidettaglio.OraArrivo,
                        PastoArrivo = risultato.prenotazionidettaglio.prenotazionidettaglio.PastoArrivo,
                        Id = 0,
                        prenotazioni = risultato.prenotazionidettaglio.prenotazionidettaglio.prenotazioni
                    };
                    DNROC.prenotazionidettaglio.Add(prenotazionedadividere);
                }
                // The new departure goes to whichever line the row will belong to, the copy or the
                // original.
                prenotazionedadividere.DataPartenza = datafine;
                // The booking's own end is only ever moved later, never earlier, since other rooms
                // may still run past datafine.
                if (risultato.prenotazionidettaglio.prenotazioni.DataFine < datafine)
                    risultato.prenotazionidettaglio.prenotazioni.DataFine = datafine;

                // Saved here so that a newly split detail gets bridator database Id. The comparison
                // between idprenordine and idprenconfronto then tells whether a split happened:
                // with no split the Id equals the original detail Id.
                Libreria.GestioneDB.Salvadati(DNROC);

                // After the save, this equals idprenconfronto only when no split happened.
                idprenordine = prenotazionedadividere.Id;
                // Maps each original charge-template Id to the template the charges now belong to:
                // itself, or its copy on the new line.
                Dictionary<int, int> idoriglnuovi = new Dictionary<int, int>();
                // The guest's 1-based position, which the charge types "C" and "1" to "9" compare
                // against.
                Int32 indice = 0;
                // Each guest's component is pointed at the line in use. Without a split this
                // assigns the same line again.
                foreach (Libreria.Model.prenotazionicomponenti precomponente in risultato.prenotazionicomponentirisorse.Select(x => x.prenotazionicomponenti))
                {
                    indice++;
                    precomponente.prenotazionidettaglio = prenotazionedadividere;
                    foreach (Libreria.Model.prenotazioniaddebiti item in risultato.prenotazionidettaglio.datiprenotazioniaddebiti.Select(x => x.prenotazioniaddebiti))
                    {
                        // Each charge template first maps to bridator own Id. In the split case, the
                        // first component replaces the value with the copy's Id. Later components
                        // find the value changed and reuse that copy instead of making another.
                        if (!idoriglnuovi.ContainsKey(item.Id))
                            idoriglnuovi.Add(item.Id, item.Id);
                        Libreria.Model.prenotazioniaddebiti prenotazioniaddebiti = null;
                        Boolean swaddebitagia = false;
                        // Unpaid charges (IdCassa null) of this guest for this template dated on
                        // or after the new departure. They are listed before the loop below runs
                        // and deleted after it.
                        ObservableCollection<int> iddacancellare = new ObservableCollection<int>(item.addebiti.Where(x => x.IdCassa == null && x.IdPrenotazioniComponenti == precomponente.Id && x.DataAddebito >= alladatafine).Select(x => x.Id));
                        // In the split case each template must live on the new line, so it is
                        // copied there once.
                        if (idprenordine != idprenconfronto)
                        {
                            // Only the first guest finds the map still pointing at the original
                            // Id. That guest copies the template and saves at once, so the copy's
                            // Id can be stored in the map.
                            if (idoriglnuovi.First(x => x.Key == item.Id).Value == item.Id)
                            {
                                prenotazioniaddebiti = new prenotazioniaddebiti();
                                prenotazioniaddebiti.Addebito = item.Addebito;
                                prenotazioniaddebiti.DataInizio = item.DataInizio;
                                prenotazioniaddebiti.DataFine = item.DataFine;
                                prenotazioniaddebiti.IdReparto = item.IdReparto;
                                prenotazioniaddebiti.IdServizio = item.IdServizio;
                                prenotazioniaddebiti.Periodicita = item.Periodicita;
                                prenotazioniaddebiti.Quantita = item.Quantita;
                                prenotazioniaddebiti.TipoAddebito = item.TipoAddebito;
                                prenotazioniaddebiti.Valore = item.Valore;
                                prenotazionedadividere.prenotazioniaddebiti.Add(prenotazioniaddebiti);
                                Libreria.GestioneDB.Salvadati(DNROC);
                                idoriglnuovi[item.Id] = prenotazioniaddebiti.Id;
                            }
                        }
                        // The template is loaded again through the context, giving the original
                        // without a split and the copy with one.
                        Int32 idesistente = idoriglnuovi[item.Id];
                        prenotazioniaddebiti = DNROC.prenotazioniaddebiti.First(x => x.Id == idesistente);

                        // partenza addebito
                        DateTime dataaddebito = prenotazioniaddebiti.DataInizio;
                        // Charges run to the template's end, or else to the night before
                        // departure. Example: with departure on the 15th and no template end, the
                        // last charge date is the 14th.
                        DateTime datafineaddebito = !prenotazioniaddebiti.DataFine.HasValue ? prenotazionedadividere.DataPartenza.AddDays(-1)
                                                    : prenotazioniaddebiti.DataFine.Value;
                        // The step is the template's periodicity in days. Without one, the end is
                        // set to the start, so the loop runs once and makes a single charge on
                        // DataInizio. Example: Periodicita 7 from the 1st to the 20th gives the
                        // 1st, the 8th and the 15th.
                        Int32 incrementa = 1;
                        if (item.Periodicita != null && item.Periodicita != 0)
                            incrementa = item.Periodicita.Value;
                        else
                            datafineaddebito = item.DataInizio;
                        Libreria.Model.addebiti addebitoesistente;
                        while (dataaddebito <= datafineaddebito)
                        {
                            swaddebitagia = false;
                            // "P" charges every guest, "C" only the first guest, a digit only the
                            // guest at that position, and "F" only while the template has no
                            // charges at all. Any other type adds nothing.
                            switch (item.TipoAddebito)
                            {
                                // pernottamento
                                case "P":
                                    swaddebitagia = true;
                                    break;
                                case "C":
                                    if (indice == 1)
                                        swaddebitagia = true;
                                    break;
                                // numero componente
                                case "1":
                                case "2":
                                case "3":
                                case "4":
                                case "5":
                                case "6":
                                case "7":
                                case "8":
                                case "9":
                                    // indice.ToString("0") turns the third guest into "3", so a
                                    // guest beyond the ninth never matches a digit type.
                                    if (indice.ToString("0") == item.TipoAddebito)
                                        swaddebitagia = true;
                                    break;
                                case "F":
                                    if (item.addebiti.Count() == 0)
                                        swaddebitagia = true;
                                    break;
                            }
                            if (swaddebitagia)
                            {
                                // An existing charge for the same date and guest is kept, so
                                // running this again adds no duplicates. The lookup goes through
                                // the original template's charges.
                                addebitoesistente = item.addebiti.FirstOrDefault(x => x.DataAddebito == dataaddebito && x.IdPrenotazioniComponenti == precomponente.Id);
                                if (addebitoesistente == null)
                                {
                                    Libreria.Model.addebiti nuovoaddebito = new Libreria.Model.addebiti();
                                    nuovoaddebito.prenotazioniaddebiti = prenotazioniaddebiti;
                                    nuovoaddebito.IdServizi = item.IdServizio;
                                    nuovoaddebito.IdReparto = item.IdReparto;
                                    nuovoaddebito.DataAddebito = dataaddebito;
                                    nuovoaddebito.DataErogazione = dataaddebito;
                                    nuovoaddebito.DataOraRegistrazione = DateTime.Now;
                                    nuovoaddebito.Utente = InfoGlobali.CodiceUtente;
                                    nuovoaddebito.Quantita = item.Quantita;
                                    nuovoaddebito.Valore = item.Valore;
                                    nuovoaddebito.Addebito = item.Addebito;
                                    precomponente.addebiti.Add(nuovoaddebito);
                                }
                                else
                                {
                                    // In the split case a kept charge is moved under the copied
                                    // template on the new line.
                                    if (idprenordine != idprenconfronto)
                                        addebitoesistente.prenotazioniaddebiti = prenotazioniaddebiti;
                                }
                            }
                            // Adding the step, not one day, keeps periodic charges on their cycle.
                            dataaddebito = dataaddebito.AddDays(incrementa);
                        }
                        // The deletions run after the generation loop. A charge already removed
                        // from the context is skipped by the null check.
                        foreach (Int32 iddacanc in iddacancellare)
                        {
                            Libreria.Model.addebiti addebitodaccanc = DNROC.addebiti.FirstOrDefault(x => x.Id == iddacanc);
                            if (addebitodaccanc != null)
                                DNROC.addebiti.Remove(addebitodaccanc);
                        }
                    }
                }
                // In the split case the row leaves the old line for the new one before the final
                // save.
                if (idprenordine != idprenconfronto)
                {
                    risultato.prenotazionidettaglio.prenotazionirisorse.Remove(risultato.prenotazionirisorse);
                    prenotazionedadividere.prenotazionirisorse.Add(risultato.prenotazionirisorse);
                }
                Libreria.GestioneDB.Salvadati(DNROC);
                // The history update runs on bridator own thread after the save, so it reads committed
                // data and does not hold up the caller.
                System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(idprenotazione));
                t1.Start();
            }
        }

        /// <summary>
        /// True when at least one guest linked to the room row is marked present (swPresente).
        /// </summary>
        internal bool CheckOpsitiInCasa(int idprenotazionerisorsa)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var q = (from precompris in DNROC.prenotazionicomponentirisorse
                         join prencomp in DNROC.prenotazionicomponenti on
                         precompris.IdPrenotazioniComponenti equals prencomp.Id
                         where precompris.IdPrenotazioniRisorse == idprenotazionerisorsa
                         && prencomp.swPresente == true
                         select prencomp).FirstOrDefault();
                return q != null;
            }
        }

        /// <summary>
        /// A thin pass-through to LibreriaHotelProvider.AggiornaStorico. The methods in this file
        /// call it on a thread they start themselves.
        /// </summary>
        void AggiornaStorico(int idprenotazione)
        {
            LibreriaHotelProvider.AggiornaStorico(idprenotazione);
        }

        /// <summary>
        /// Moves a room row to the room whose code is nuovarisorsa, ignoring case. It refuses an
        /// unknown room, a room of another property, or a room not free for the row's period. When
        /// the new room already has a row of the same line ending the day before this row starts,
        /// with the same number of guests, that row is lengthened and this one is deleted;
        /// otherwise only the room changes. After the change it can send check-out, check-in and
        /// room-update messages.
        /// </summary>
        internal bool CambiaCamera(Prenotazione prenotaz, string nuovarisorsa, out string messaggio)
        {
            string nomerisorsa = string.Empty;
            int IdPrenotazione = 0;
            messaggio = string.Empty;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.risorse risorsa = DNROC.risorse.FirstOrDefault(x => x.Codice.ToUpper() == nuovarisorsa.ToUpper());
                // The old room's code is read before anything changes, for the check-out message.
                // prenotaz.IdRisorsa must name an existing room.
                nomerisorsa = DNROC.risorse.FirstOrDefault(x => x.Id == prenotaz.IdRisorsa).Codice;
                if (risorsa == null)
                {
                    messaggio = "Camera inesistente!";
                    return false;
                }
                if (risorsa.IdStrutturaRicettiva != DNROC.risorse.FirstOrDefault(x => x.Id == prenotaz.IdRisorsa).IdStrutturaRicettiva)
                {
                    messaggio = "Le camere appartengono a due strutture diverse";
                    return false;
                }
                // The check starts at the later of the line's arrival and the row's start.
                // Example: arrival on the 10th and a row starting on the 12th after a split are
                // checked from the 12th.
                DateTime datainizio = prenotaz.DataInizioImpegno > prenotaz.DataInizio ? prenotaz.DataInizioImpegno : prenotaz.DataInizio;
                if (!VarieHotel.ControlloRisorsa(0, risorsa.Id, datainizio, prenotaz.DataFineImpegno))
                {
                    messaggio = "Camera occupata!";
                    return false;
                }
                Libreria.Model.prenotazionirisorse prenotrisorsa = DNROC.prenotazionirisorse.FirstOrDefault(x => x.Id == prenotaz.Id);
                IdPrenotazione = DNROC.prenotazionidettaglio.FirstOrDefault(z => z.Id == prenotrisorsa.IdPrenotazioniDettaglio).IdPrenotazione.Value;
                // The day before the row's start is computed outside the query, so the query only
                // compares a ready value.
                DateTime datafinelinq = prenotaz.DataInizioImpegno.AddDays(-1);
                // Example: row A in room 101 from the 1st to the 4th and row B in room 102 from
                // the 5th, on the same line with equal guests. Moving B to room 101 finds A, and A
                // is lengthened to B's end.
                Libreria.Model.prenotazionirisorse prenotrisorsaprecedente = DNROC.prenotazionirisorse.FirstOrDefault(x => x.IdRisorsa == risorsa.Id && x.IdPrenotazioniDettaglio == prenotrisorsa.IdPrenotazioniDettaglio && x.DataFine == datafinelinq && x.NumeroOspiti == prenotaz.Ospiti);
                if (prenotrisorsaprecedente != null && prenotrisorsa != null)
                {
                    // A null end on this row carries over, so the merged row then runs to the
                    // line's departure.
                    prenotrisorsaprecedente.DataFine = prenotrisorsa.DataFine;
                    // The merged row keeps its own guest links. Those of the deleted row are
                    // removed, and so are its housekeeping rows.
                    List<int> iddacancellare = (from tprencomp in DNROC.prenotazionicomponentirisorse
                                                where tprencomp.IdPrenotazioniRisorse == prenotrisorsa.Id
                                                select tprencomp.Id).ToList();
                    foreach (int iddacanc in iddacancellare)
                        DNROC.prenotazionicomponentirisorse.Remove(DNROC.prenotazionicomponentirisorse.FirstOrDefault(x => x.Id == iddacanc));

                    iddacancellare = (from z in DNROC.housekeeping
                                      where z.IdPrenotazioniRisorse == prenotrisorsa.Id
                                      select z.Id).ToList();
                    foreach (int iddacanc in iddacancellare)
                        DNROC.housekeeping.Remove(DNROC.housekeeping.FirstOrDefault(x => x.Id == iddacanc));

                    DNROC.prenotazionirisorse.Remove(prenotrisorsa);

                    // The caller's block now points at the surviving row.
                    prenotaz.Id = prenotrisorsaprecedente.Id;
                    Libreria.GestioneDB.Salvadati(DNROC);
                    System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(IdPrenotazione));
                    t1.Start();
                    return true;
                }
                // No adjacent row to merge with: the row only changes room.
                if (prenotrisorsa != null)
                {
                    prenotrisorsa.IdRisorsa = risorsa.Id;
                    Libreria.GestioneDB.Salvadati(DNROC);
                    System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(IdPrenotazione));
                    t1.Start();
                    // The caller's block is updated only after the save.
                    prenotaz.IdRisorsa = risorsa.Id;
                    // The property's room-technology interface supplies IdURW; without an
                    // interface, the general data's IdURW is used.
                    StrutturericettiveInterfacciamenti interfacciamento = GetInterfacciamentobyprerisorsa(prenotrisorsa.Id);
                    string iddacusare = interfacciamento == null ? this.DatiGeneraliHotel().IdURW : interfacciamento.IdURW;
                    // The check-out and check-in messages go out only when some IdURW is set.
                    if (!string.IsNullOrEmpty(iddacusare))
                    {
                        var queryweb = from prenotazionicomponentirisorse in DNROC.prenotazionicomponentirisorse
                                       join prenotazionicomponenti in DNROC.prenotazionicomponenti
                                       on prenotazionicomponentirisorse.IdPrenotazioniComponenti equals prenotazionicomponenti.Id
                                       where prenotazionicomponentirisorse.IdPrenotazioniRisorse == prenotrisorsa.Id
                                       select prenotazionicomponenti;

                        Libreria.Model.prenotazioni prenotazioncorrente = DNROC.prenotazioni.Where(prenotazioni => prenotazioni.Id == prenotaz.IdPrenotazione).FirstOrDefault();
                        // A booking not in state "CK" returns here, before both the
                        // check-out/check-in messages and the room-update message below.
                        if (prenotazioncorrente.Stato != "CK")
                            return true;

                        // Each guest of the row is checked out of the old room code captured at
                        // the start.
                        foreach (Libreria.Model.prenotazionicomponenti componenti in queryweb)
                            CheckOutURW(componenti.Id, nomerisorsa);


                        /////////////////////////////////// checkin nuova 
                        Model.CheckinURW c_in = new Model.CheckinURW();
                        // The check-in runs from now to the booking's end in the new room. The
                        // booking description goes in as the surname, and the room row's
                        // Progressivo as the Pin.
                        c_in.DataArrivo = DateTime.Now;
                        c_in.DataPartenza = prenotazioncorrente.DataFine;
                        c_in.IdPms = prenotazioncorrente.Progressivo;
                        c_in.RoomId = nuovarisorsa;
                        c_in.RoomName = String.Empty;
                        c_in.Cognome = prenotazioncorrente.Descrizione;
                        c_in.Nome = String.Empty;
                        c_in.DataEvento = DateTime.Now;
                        c_in.Voucher = prenotazioncorrente.Voucher;
                        c_in.Pin = prenotaz.Progressivo.ToString();
                        // IdStruttura always comes from the general data, even when the test above
                        // used the interface's IdURW.
                        c_in.IdStruttura = this.DatiGeneraliHotel().IdURW;
                        c_in.Email = "voucher@youwelcome.app";
                        CheckinURW(c_in);
                    }


                    if (interfacciamento != null)
                    {
                        // The room-update event is sent only when the interface has a user id and
                        // the row has a facileid. It goes as JSON with Mode "UPDATE" and the new
                        // room number.
                        if (!string.IsNullOrEmpty(interfacciamento.userIdHoau) && prenotrisorsa.facileid != null)
                        {
                            LibreriaWS.Models.Hoau.Pmsevent hoausingoloevento = new LibreriaWS.Models.Hoau.Pmsevent();
                            hoausingoloevento.RoomNumber = nuovarisorsa;
                            hoausingoloevento.ReservationId = prenotrisorsa.facileid.ToString();
                            hoausingoloevento.Mode = "UPDATE";
                            string body1 = JsonConvert.SerializeObject(hoausingoloevento);
                            VarieHotel.HoauSaveRequest(body1);
                        }

                    }
                    return true;
                }
                // Reached when no room row has prenotaz.Id.
                messaggio = "Errore durante il cambio camera";
                return false;
            }
        }


        /// <summary>
        /// Swaps the rooms of two room rows. The destination must not be blocked, both rooms must
        /// exist in the same property, and each room must be free for the other row's period. Only
        /// the destination's swBloccata is checked.
        /// </summary>
        internal bool InvertiCamera(Prenotazione prenorigine, Prenotazione prendestinazione, out string messaggio)
        {
            messaggio = string.Empty;
            if (prendestinazione.swBloccata == true)
            {
                messaggio = "Prenotazione con camere bloccate!";
                return false;
            }

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.risorse risorsaorigine = DNROC.risorse.FirstOrDefault(x => x.Id == prenorigine.IdRisorsa);
                if (risorsaorigine == null)
                {
                    messaggio = "Camera origine inesistente!";
                    return false;
                }
                Libreria.Model.risorse risorsadestinazione = DNROC.risorse.FirstOrDefault(x => x.Id == prendestinazione.IdRisorsa);
                if (risorsadestinazione == null)
                {
                    messaggio = "Camera destinazione inesistente!";
                    return false;
                }
                if (risorsaorigine.IdStrutturaRicettiva != risorsadestinazione.IdStrutturaRicettiva)
                {
                    messaggio = "Le camere appartengono a due strutture diverse";
                    return false;
                }
                DateTime datainizio = prenorigine.DataInizioImpegno > prenorigine.DataInizio ? prenorigine.DataInizioImpegno : prenorigine.DataInizio;
                // The destination room is checked for the origin row's period, passing the Id of
                // the booking that now holds that room.
                if (!VarieHotel.ControlloRisorsa(prendestinazione.IdPrenotazione, risorsadestinazione.Id, datainizio, prenorigine.DataFineImpegno))
                {
                    messaggio = "Camera destinazione occupata!";
                    return false;
                }
                datainizio = prendestinazione.DataInizioImpegno > prendestinazione.DataInizio ? prendestinazione.DataInizioImpegno : prendestinazione.DataInizio;
                // The mirror check: the origin room is checked for the destination row's period.
                if (!VarieHotel.ControlloRisorsa(prenorigine.IdPrenotazione, risorsaorigine.Id, datainizio, prendestinazione.DataFineImpegno))
                {
                    messaggio = "Camera origine occupata!";
                    return false;
                }
                Libreria.Model.prenotazionirisorse prenotorigine = DNROC.prenotazionirisorse.FirstOrDefault(x => x.Id == prenorigine.Id);
                int idprenotazioneorigine = DNROC.prenotazionidettaglio.FirstOrDefault(z => z.Id == prenotorigine.IdPrenotazioniDettaglio).IdPrenotazione.Value;
                prenotorigine.IdRisorsa = risorsadestinazione.Id;

                Libreria.Model.prenotazionirisorse prenotdestinazione = DNROC.prenotazionirisorse.FirstOrDefault(x => x.Id == prendestinazione.Id);
                int idprenotazionedestinazione = DNROC.prenotazionidettaglio.FirstOrDefault(z => z.Id == prenotdestinazione.IdPrenotazioniDettaglio).IdPrenotazione.Value;
                prenotdestinazione.IdRisorsa = risorsaorigine.Id;
                // Both room changes go in the same Salvadati call, so they are saved together.
                Libreria.GestioneDB.Salvadati(DNROC);
                // One thread updates the history of both bookings, one after the other.
                System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStoricoInverti(idprenotazioneorigine, idprenotazionedestinazione));
                t1.Start();
                return true;
            }

        }

        private void AggiornaStoricoInverti(int idprenotazioneorigine, int idprenotazionedestinazione)
        {
            AggiornaStorico(idprenotazioneorigine);
            AggiornaStorico(idprenotazionedestinazione);
        }

        /// <summary>
        /// One text per day for the bookings to highlight over the planning's days: those in state
        /// "EA", and those not cancelled and flagged swEvidenziaPlanning. Each day carries a header
        /// with the weekday and the date, then one line per booking on that day.
        /// </summary>
        internal ObservableCollection<DatiEventi> GetDatiEventi(DateTime datainizio)
        {
            DateTime datafine = datainizio.AddDays((int)getgiorniplanning());
            ObservableCollection<DatiEventi> listaeventi = new ObservableCollection<DatiEventi>();
            DateTime? dataprenecedente;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var query1 = from prenotazioni in DNROC.prenotazioni
                             where prenotazioni.DataFine >= datainizio
                             && prenotazioni.DataInizio <= datafine
                             && (prenotazioni.Stato == "EA"
                                 ||
                                 ((prenotazioni.Stato != "CA"
                                  && prenotazioni.swEvidenziaPlanning == true)))
                             select prenotazioni;

                foreach (Libreria.Model.prenotazioni x in query1)
                {
                    // "EA" bookings spanning more than 30 days are skipped. Example: from the 1st
                    // to the 31st of a month is 30 days and is shown; from the 1st to the 1st of
                    // the next month (in a 31-day month) is 31 days and is not.
                    if (x.Stato == "EA" && (x.DataFine.Subtract(x.DataInizio).Days > 30))
                    {
                        // non mostro gli eventi a lungo periodo
                        // perchè creano confusione
                    }
                    else
                    {
                        // Every day of the booking gets a line, including days outside the window.
                        // Example: with a window from the 1st to the 10th, an event from the 8th
                        // to the 12th also adds the 11th and the 12th.
                        for (DateTime data = x.DataInizio; data <= x.DataFine; data = data.AddDays(1))
                        {
                            // Each date has one entry, made the first time a booking reaches it.
                            // The list therefore follows the order of discovery, not of date.
                            DatiEventi dataeventi = listaeventi.FirstOrDefault(x => x.Data == data);
                            if (dataeventi == null)
                            {
                                dataeventi = new DatiEventi();
                                dataeventi.Data = data;
                                dataeventi.Descrizione = InfoGlobali.GiornoSettimana(data) + " " + data.ToString("dd/MM/yyyy") + Environment.NewLine;
                                listaeventi.Add(dataeventi);
                            }
                            string descrevidenza = x.Descrizione;
                            // The highlight text replaces the booking description when it is set.
                            if (!string.IsNullOrEmpty(x.TestoEvidenzaPlanning))
                                descrevidenza = x.TestoEvidenzaPlanning;

                            dataeventi.Descrizione += x.Progressivo + " " + descrevidenza + " dal "
                                + x.DataInizio.ToString("dd/MM/yyyy") + " al " + x.DataFine.ToString("dd/MM/yyyy") + Environment.NewLine;

                        }
                    }
                }

            }
            return listaeventi;
        }

        /// <summary>
        /// Runs the same checks as CambiaCamera (room exists, same property, room free) without
        /// changing anything. It returns the new room's Id, or null with the reason in messaggio.
        /// </summary>
        internal int? GetIdRisorsa(Prenotazione prenotazione, string risorsa, ref string messaggio)
        {
            messaggio = string.Empty;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.risorse nuovarisorsa = DNROC.risorse.FirstOrDefault(x => x.Codice.ToUpper() == risorsa.ToUpper());

                if (nuovarisorsa == null)
                {
                    messaggio = "Camera inesistente!";
                    return null;
                }
                if (nuovarisorsa.IdStrutturaRicettiva != DNROC.risorse.FirstOrDefault(x => x.Id == prenotazione.IdRisorsa).IdStrutturaRicettiva)
                {
                    messaggio = "Le camere appartengono a due strutture diverse";
                    return null;
                }
                // Unlike CambiaCamera, the check starts at the line's arrival and not at the later
                // of arrival and the row's start.
                if (!VarieHotel.ControlloRisorsa(0, nuovarisorsa.Id, prenotazione.DataInizio, prenotazione.DataFineImpegno))
                {
                    messaggio = "Camera occupata!";
                    return null;
                }
                return nuovarisorsa.Id;
            }
        }

        /// <summary>
        /// Sends one check-in to the external service. The request and the reply are written as
        /// files in the shared folder, and a message box is shown when the reply cannot be read or
        /// reports "NOK".
        /// </summary>
        void CheckinURW(Model.CheckinURW dato)
        {
            // The path has the form \\server\share\Telematici\URW\, built from InfoGlobali.
            string folderpath = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\URW\\";

            // The folder is created when missing. This and the request file are written outside
            // the try, so an unreachable share throws to the caller.
            if (!Directory.Exists(folderpath))
                Directory.CreateDirectory(folderpath);


            // The service is sent a list, so the single check-in is wrapped in one.
            List<Model.CheckinURW> listadati = new List<Model.CheckinURW>() { dato };

            string json = JsonConvert.SerializeObject(listadati);
            // The file name carries the date and time to the second. hh is the 12-hour clock, so
            // the name has no AM/PM part.
            using (StreamWriter sw = new StreamWriter(folderpath + "checkin" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json"))
            {
                sw.Write(json);
                sw.Flush();
                sw.Close();
            }

            // A failure while sending, writing the reply or reading it is caught and dropped, so
            // the room change counts as done.
            try
            {
                // Task.Run with .Result blocks the calling thread until the reply arrives. Running
                // the async call on a pool thread keeps it from resuming on the caller's context.
                String risposta = Task.Run(async () =>
                               await LibreriaWS.Sender.URWSendRequest("", "Checkin", json)
                             ).Result;
                using (StreamWriter sw = new StreamWriter(folderpath + "respcheckin" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json"))
                {
                    sw.Write(risposta);
                    sw.Flush();
                    sw.Close();
                }

                // The reply is read as dynamic JSON; its esito and errori fields are read below.
                dynamic ctt = JsonConvert.DeserializeObject(risposta);
                if (ctt == null)
                {
                    System.Windows.MessageBox.Show("Impossibile deserializzare " + risposta);
                    return;
                }

                if (ctt.esito == "NOK")
                    MessageBox.Show("Errore CHECKIN URW : " + ctt.errori);

            }
            catch (Exception e)
            {
            }

        }

        /// <summary>
        /// The first interface row of property id with the given type, copied into the model
        /// through CopiaProprieta. The result is null when there is none.
        /// </summary>
        internal StrutturericettiveInterfacciamenti GetInterfacciamento(int? id, string tipo)
        {
            StrutturericettiveInterfacciamenti interfacciamento = null;

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.strutturericettiveinterfacciamenti sr = DNROC.strutturericettiveinterfacciamenti.Where(strutturericettiveinterfacciamenti => strutturericettiveinterfacciamenti.IdStruttura == id && strutturericettiveinterfacciamenti.Tipo == tipo).FirstOrDefault();
                if (sr != null)
                {
                    interfacciamento = new Model.StrutturericettiveInterfacciamenti();
                    GestioneDB.CopiaProprieta(sr, interfacciamento);
                }
                return interfacciamento;
            }
        }

        /// <summary>
        /// Loads the rooms of the property (0: all) that the filters keep, and their room rows
        /// (not cancelled) that hold them on some day from datainizio to alladata (by default the
        /// planning's days). Chosen types and features, when there are any, keep the rooms whose
        /// type is one of them and has them all; a grouping keeps its rooms.
        /// </summary>
        public void CaricaDatiPlanning(DateTime datainizio, int idStrutturaRicettiva, ObservableCollection<Tipologierisorse> tipologie, DateTime? alladata,
            int? raggruppamento, ObservableCollection<Caratteristicherisorse> caratteristiche)
        {
            // Example: a start on the 1st with the default 99 days gives an end 99 days later. An
            // explicit alladata overrides this.
            DateTime datafine = alladata ?? datainizio.AddDays((int)getgiorniplanning());
            // Selected type Ids. Id 0 (the blank entry) is left out, and an empty list means no
            // type filter.
            List<int> idtipologie = tipologie == null ? new List<int>() : tipologie.Where(x => x.Selezionata && x.Id != 0).Select(x => x.Id).ToList();
            List<int> idcaratteristiche = caratteristiche == null ? new List<int>() : caratteristiche.Where(x => x.Selezionato && x.Id != 0).Select(x => x.Id).ToList();
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                var query = from item in conn.risorse
                            join tipolris in conn.tipologierisorse on item.IdTipologieRisorse equals tipolris.Id
                            where (idStrutturaRicettiva == 0 || item.IdStrutturaRicettiva == idStrutturaRicettiva)
                            && tipolris.Tipo == "C"
                            select new { item, tipolris };
                List<Camera> camere = query.Select(x => new Camera
                {
                    Id = x.item.Id,
                    Codice = x.item.Codice,
                    Descrizione = x.item.Descrizione,
                    IdStrutturaRicettiva = x.item.IdStrutturaRicettiva,
                    Ordine = x.item.OrdinePlanning == null ? 0 : Convert.ToInt32(x.item.OrdinePlanning),
                    Raggruppamento = x.item.Raggruppamento == null ? 0 : Convert.ToInt32(x.item.Raggruppamento),
                    Tipologia = x.item.Descrizione == null || x.item.Descrizione == string.Empty || InfoGlobali.LicenzaUso == "838" || InfoGlobali.LicenzaUso == "609" ? x.tipolris.Codice : x.item.Descrizione,
                    IdTipologia = x.item.IdTipologieRisorse.Value,
                    ColoreTipologia = x.tipolris.Colore,
                    ColoreRisorsa = x.item.Colore,
                    swEvidenziaPlanning = x.tipolris.swEvidenziaPlanning
                }).ToList();
                // The filters run in memory because they read listatipologie. Example: with
                // features A and B selected, a room passes only when its type's feature list holds
                // both A and B.
                listacamere = new ObservableCollection<Camera>(camere.Where(c => (idtipologie.Count == 0 || idtipologie.Contains(c.IdTipologia))
                    && (raggruppamento == null || c.Raggruppamento == raggruppamento)
                    && (idcaratteristiche.Count == 0 || idcaratteristiche.All(id => listatipologie.Any(t => t.Id == c.IdTipologia && t.Caratteristiche.Any(k => k.Id == id))))));

                // The room Ids go into Contains, which the query sends to the database as a list
                // of values.
                List<int> idcamere = listacamere.Select(x => x.Id).ToList();
                // A row overlaps when its start (else the arrival) is on or before datafine and
                // its end (else the departure) is on or after datainizio. Example: a row with no
                // end whose line departs on datainizio is still loaded, even though the room is
                // free that night.
                listaprenotazioni = leggiprenotazioni(conn, conn.prenotazionirisorse.Where(x => idcamere.Contains(x.IdRisorsa)
                    && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                    && (x.DataInizio ?? x.prenotazionidettaglio.DataArrivo) <= datafine
                    && (x.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= datainizio));
            }
        }

        /// <summary>The room row (prenotazionirisorse) idprenotazione as the planning draws it.</summary>
        internal Prenotazione CaricaPrenotazione(int idprenotazione)
        {
            // Gives null when the Id matches no row.
            using (LibreriaDBContext conn = new LibreriaDBContext())
                return leggiprenotazioni(conn, conn.prenotazionirisorse.Where(x => x.Id == idprenotazione)).FirstOrDefault();
        }

        /// <summary>
        /// The room rows as blocks: the room is held from the row's start (else the arrival) to its
        /// end (else the night before departure); the guests in house and those gone come from the
        /// row's guests, the arrangement from the line's charge of type "A".
        /// </summary>
        ObservableCollection<Prenotazione> leggiprenotazioni(LibreriaDBContext conn, IQueryable<Libreria.Model.prenotazionirisorse> righe)
        {
            // A single projection reads the row with its line, booking, room, type, arrangement,
            // agency, names, guest counts and activities. ToList runs it once.
            var query = righe.Select(pr => new
            {
                pr,
                d = pr.prenotazionidettaglio,
                p = pr.prenotazionidettaglio.prenotazioni,
                camera = pr.risorse.Codice,
                strutturarisorsa = pr.risorse.IdStrutturaRicettiva,
                tipologia = pr.risorse.tipologierisorse.Codice,
                coloretipologia = pr.risorse.tipologierisorse.Colore,
                tipologiavendita = pr.prenotazionidettaglio.ctrhoteltipologie.tipologierisorse.Codice,
                arrangiamento = pr.prenotazionidettaglio.prenotazioniaddebiti.Where(a => a.articoli.htlTipoServizio == "A").Select(a => a.articoli.Codice).FirstOrDefault(),
                agenzia = pr.prenotazionidettaglio.prenotazioni.clifor_IdIntermediario.anagrafica.Cognome,
                cognome = pr.prenotazionidettaglio.prenotazioni.anagrafica.Cognome,
                nome = pr.prenotazionidettaglio.prenotazioni.anagrafica.Nome,
                preparazione = pr.annotazioni.Descrizione,
                presenti = conn.prenotazionicomponentirisorse.Count(c => c.IdPrenotazioniRisorse == pr.Id && c.prenotazionicomponenti.swPresente == true),
                partiti = conn.prenotazionicomponentirisorse.Count(c => c.IdPrenotazioniRisorse == pr.Id && c.prenotazionicomponenti.DataOraCheckout != null),
                attivita = pr.prenotazioniattivita.Select(a => new Prenotazioniattivita { Id = a.Id, IdPrenotazione = a.IdPrenotazione, IdPrenotazioniRisorse = a.IdPrenotazioniRisorse, IdPrenotazioniComponenti = a.IdPrenotazioniComponenti, Data = a.Data, Ora = a.Ora, Descrizione = a.Descrizione }).ToList()
            }).ToList();

            // Built in memory because dimmistato, ColorePrenotazione and the channel lookup cannot
            // run in the query.
            var lista = new ObservableCollection<Prenotazione>();
            foreach (var x in query)
            {
                // A row with no own end holds the room up to the night before departure. Example:
                // arrival on the 10th and departure on the 13th give a block from the 10th to the
                // 12th; arrival equal to departure sets swPassanti.
                var pren = new Prenotazione
                {
                    Id = x.pr.Id,
                    IdPrenotazione = x.p.Id,
                    IdStrutturaRicettiva = x.p.IdStrutturaRicettiva ?? x.strutturarisorsa,
                    IdRisorsa = x.pr.IdRisorsa,
                    IdDettaglio = x.d.Id,
                    CodiceRisorsa = x.camera,
                    DataInizio = x.d.DataArrivo,
                    DataFine = x.d.DataPartenza,
                    DataInizioImpegno = x.pr.DataInizio ?? x.d.DataArrivo,
                    DataFineImpegno = x.pr.DataFine ?? x.d.DataPartenza.AddDays(-1),
                    Descrizione = x.p.Descrizione,
                    Progressivo = x.p.Progressivo,
                    Ospiti = x.pr.NumeroOspiti,
                    incasa = x.presenti,
                    swPartiti = x.presenti == 0 && x.partiti > 0,
                    swPassanti = x.d.DataArrivo == x.d.DataPartenza,
                    Agenzia = x.agenzia,
                    Prenotato = (x.cognome + " " + x.nome).Trim(),
                    Note = x.p.NotePrenotazione,
                    NoteRicevimento = x.p.NoteGenerali,
                    Arrangiamento = x.arrangiamento,
                    Stato = dimmistato(x.p.Stato),
                    swChiusa = x.p.Stato == "CC",
                    MotivoChiusura = x.pr.NoteGovernante,
                    DataInserimento = x.p.DataPrenotazione,
                    swBloccata = x.p.swBloccoCamere,
                    DataScadenza = x.p.DataScadenza,
                    swNR = x.p.swNR == true,
                    swNotRef = x.p.swNR == true,
                    OraArrivo = (x.pr.OraInizio ?? x.d.OraArrivo)?.ToString(@"hh\:mm"),
                    OraPartenza = x.pr.OraFine?.ToString(@"hh\:mm"),
                    PreparazioneCamera = x.preparazione,
                    TipologiaVendita = x.tipologiavendita,
                    TipologiaAssegnata = x.tipologia,
                    ColoreTipologia = x.coloretipologia,
                    DescrizioneDettaglio = x.d.Descrizione,
                    ListaAttivita = new ObservableCollection<Prenotazioniattivita>(x.attivita)
                };
                // The colour is set after the block is built, because ColorePrenotazione reads its
                // incasa, swPartiti and swPassanti.
                pren.Colore = ColorePrenotazione(x.p.Colore, pren, obvitix);
                // The channel's short code goes before the name when the general data ask for it.
                Canali canale = listacanali.FirstOrDefault(c => c.Id == x.p.IdCanale);
                if (obvitix.swSiglaCanalePlanning == true && canale != null)
                    pren.Descrizione = canale.Sigla + " " + pren.Descrizione;
                lista.Add(pren);
            }
            return lista;
        }

        /// <summary>
        /// The booking's own colour; without one, the general data's colour of guests in house, of
        /// guests gone or of same-day guests, else none (the planning then uses the booked one).
        /// </summary>
        internal static string ColorePrenotazione(string colore, Prenotazione prenotazione, Obvitix datigenerali)
        {
            // A colour set on the booking always wins.
            if (!string.IsNullOrEmpty(colore)) return colore;
            // The states are tried in order: in house, then gone, then same-day. Example: a
            // same-day booking with one guest present gets the in-house colour.
            string colorestato = prenotazione.incasa > 0 ? datigenerali.ColoreBookingOccupata
                : prenotazione.swPartiti ? datigenerali.ColoreBookingPartita
                : prenotazione.swPassanti ? datigenerali.ColoreBookingPassante : null;
            // An empty general-data colour also gives null.
            return string.IsNullOrEmpty(colorestato) ? null : colorestato;
        }

        /// <summary>
        /// Splits a room row on datainizio: it keeps the days before, and a new row holds the room
        /// idnuovarisorsa, with the same guests, from datainizio to datafine.
        /// </summary>
        internal bool SpostaPrenotazioneDal(int idprenotazione, int idnuovarisorsa, DateTime datainizio, DateTime datafine, Prenotazione nuova)
        {
            int idprenstorico;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The line is included because the old row's start may have to fall back to its
                // arrival.
                Libreria.Model.prenotazionirisorse riga = DNROC.prenotazionirisorse.Include("prenotazionidettaglio").FirstOrDefault(x => x.Id == idprenotazione);
                if (riga == null)
                    return false;
                // The new row copies the counts, prices, meal and preparation of the old one. No
                // availability check is made in this method.
                var nuovariga = new Libreria.Model.prenotazionirisorse
                {
                    IdPrenotazioniDettaglio = riga.IdPrenotazioniDettaglio,
                    IdRisorsa = idnuovarisorsa,
                    IdPuntiAddebito = riga.IdPuntiAddebito,
                    IdPreparazioneCamera = riga.IdPreparazioneCamera,
                    QuantitaRisorsa = riga.QuantitaRisorsa,
                    PrezzoAdulti = riga.PrezzoAdulti,
                    PrezzoBambini = riga.PrezzoBambini,
                    NumeroOspiti = riga.NumeroOspiti,
                    NumeroAdulti = riga.NumeroAdulti,
                    NumeroBambini = riga.NumeroBambini,
                    Pasto = riga.Pasto,
                    DataInizio = datainizio,
                    DataFine = datafine
                };
                // The guest links are copied, so both rows list the same guests.
                foreach (var ospite in DNROC.prenotazionicomponentirisorse.Where(x => x.IdPrenotazioniRisorse == riga.Id).ToList())
                    nuovariga.prenotazionicomponentirisorse.Add(new Libreria.Model.prenotazionicomponentirisorse { IdPrenotazioniComponenti = ospite.IdPrenotazioniComponenti });
                // The old row's start is fixed from the arrival when it had none, so it keeps a
                // start of its own.
                riga.DataInizio = riga.DataInizio ?? riga.prenotazionidettaglio.DataArrivo;
                // Example: a row from the 1st to the 10th split on the 6th ends on the 5th; the
                // new row runs from the 6th to datafine.
                riga.DataFine = datainizio.AddDays(-1);
                DNROC.prenotazionirisorse.Add(nuovariga);
                idprenstorico = riga.prenotazionidettaglio.IdPrenotazione.Value;
                Libreria.GestioneDB.Salvadati(DNROC);
                // The new row's Id exists only after the save, and it goes back to the caller's
                // block.
                nuova.Id = nuovariga.Id;
                nuova.IdRisorsa = idnuovarisorsa;
                nuova.DataInizioImpegno = datainizio;
                nuova.DataFineImpegno = datafine;
            }
            System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(idprenstorico));
            t1.Start();
            return true;
        }

        /// <summary>
        /// Moves to the room cameradestinazione every room row of the room idrisorsa that holds it
        /// on some day from datainizio to datafine, when the destination is free for each of them.
        /// </summary>
        internal bool SpostaRiga(int idrisorsa, DateTime datainizio, DateTime datafine, string cameradestinazione, out string messaggio)
        {
            messaggio = string.Empty;
            List<int> idprenotazioni;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.risorse destinazione = DNROC.risorse.FirstOrDefault(x => x.Codice.ToUpper() == cameradestinazione.ToUpper());
                if (destinazione == null)
                {
                    messaggio = "Camera inesistente!";
                    return false;
                }
                // First throws when idrisorsa names no room.
                if (destinazione.IdStrutturaRicettiva != DNROC.risorse.First(x => x.Id == idrisorsa).IdStrutturaRicettiva)
                {
                    messaggio = "Le camere appartengono a due strutture diverse";
                    return false;
                }
                // The database filter uses the departure day. The second, in-memory filter uses
                // the night before departure, because AddDays runs only there. Example: a row with
                // no end whose line departs on datainizio passes the first filter and is dropped
                // by the second, since the room is free that night.
                var righe = DNROC.prenotazionirisorse.Include("prenotazionidettaglio.prenotazioni")
                    .Where(x => x.IdRisorsa == idrisorsa && x.prenotazionidettaglio.prenotazioni.Stato != "CA"
                        && (x.DataInizio ?? x.prenotazionidettaglio.DataArrivo) <= datafine
                        && (x.DataFine ?? x.prenotazionidettaglio.DataPartenza) >= datainizio).ToList()
                    .Where(x => (x.DataFine ?? x.prenotazionidettaglio.DataPartenza.AddDays(-1)) >= datainizio).ToList();
                if (righe.Count == 0)
                {
                    messaggio = "Nessuna prenotazione da spostare!";
                    return false;
                }
                // Every row is checked before any row changes, so either all move or none do.
                foreach (var riga in righe)
                {
                    // Each row is checked with its own booking Id and its own period, ending at
                    // its end or else the night before departure.
                    if (!VarieHotel.ControlloRisorsa(riga.prenotazionidettaglio.IdPrenotazione.Value, destinazione.Id, riga.DataInizio ?? riga.prenotazionidettaglio.DataArrivo, riga.DataFine ?? riga.prenotazionidettaglio.DataPartenza.AddDays(-1)))
                    {
                        messaggio = "Camera destinazione occupata!";
                        return false;
                    }
                }
                foreach (var riga in righe)
                    riga.IdRisorsa = destinazione.Id;
                Libreria.GestioneDB.Salvadati(DNROC);
                // Each booking's history is updated once, even when several of its rows moved.
                idprenotazioni = righe.Select(x => x.prenotazionidettaglio.IdPrenotazione.Value).Distinct().ToList();
            }
            System.Threading.Thread t1 = new System.Threading.Thread(() => idprenotazioni.ForEach(AggiornaStorico));
            t1.Start();
            return true;
        }

        /// <summary>The colour (a brush name) of the booking of a room row.</summary>
        internal void CambiaColore(int idprenotazionerisorsa, string colore)
        {
            int idprenstorico;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // First throws when no row has the Id. The colour is stored on the booking, so it
                // applies to all of its rooms.
                Libreria.Model.prenotazioni prenotazione = DNROC.prenotazionirisorse.Where(x => x.Id == idprenotazionerisorsa).Select(x => x.prenotazionidettaglio.prenotazioni).First();
                prenotazione.Colore = colore;
                idprenstorico = prenotazione.Id;
                Libreria.GestioneDB.Salvadati(DNROC);
            }
            System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(idprenstorico));
            t1.Start();
        }

        /// <summary>
        /// Deletes a room row once confirmed: the last room of a booking cancels the booking, with
        /// the type and reason of the cancellation; a closure or a room among others goes alone.
        /// </summary>
        internal bool CancellaPrenotazione(int idprenotazionerisorsa)
        {
            int idprenstorico;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.prenotazionirisorse riga = DNROC.prenotazionirisorse.Include("prenotazionidettaglio.prenotazioni").FirstOrDefault(x => x.Id == idprenotazionerisorsa);
                if (riga == null)
                    return false;
                Libreria.Model.prenotazioni prenotazione = riga.prenotazionidettaglio.prenotazioni;
                idprenstorico = prenotazione.Id;
                // The confirmation box is shown from inside the method, so it must be called on
                // the UI thread. Answering anything but Yes leaves the data unchanged.
                if (MessageBox.Show("Cancello la prenotazione " + prenotazione.Descrizione + "?", InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question) != MessageBoxResult.Yes)
                    return false;
                // The booking's last room row in a state other than "CC" is not deleted: the
                // booking is set to "CA" and the row stays. Example: a booking with two rooms
                // loses only the chosen row, and a closure ("CC") row is always deleted.
                if (prenotazione.Stato != "CC" && DNROC.prenotazionirisorse.Count(x => x.prenotazionidettaglio.IdPrenotazione == prenotazione.Id) == 1)
                {
                    WPFCancellazionePrenotazione cancellazione = new WPFCancellazionePrenotazione();
                    // Closing the cancellation dialog without confirming returns before any save.
                    if (cancellazione.ShowDialog() != true)
                        return false;
                    prenotazione.Stato = "CA";
                    prenotazione.TipoMotivoCancellazione = cancellazione.TipoCancellazione.Codice;
                    prenotazione.MotivoCancellazione = cancellazione.MotivoCancellazione;
                }
                else
                {
                    // The row is deleted together with its guest links and housekeeping rows.
                    DNROC.prenotazionicomponentirisorse.RemoveRange(DNROC.prenotazionicomponentirisorse.Where(x => x.IdPrenotazioniRisorse == riga.Id));
                    DNROC.housekeeping.RemoveRange(DNROC.housekeeping.Where(x => x.IdPrenotazioniRisorse == riga.Id));
                    DNROC.prenotazionirisorse.Remove(riga);
                }
                Libreria.GestioneDB.Salvadati(DNROC);
            }
            System.Threading.Thread t1 = new System.Threading.Thread(() => AggiornaStorico(idprenstorico));
            t1.Start();
            return true;
        }

        /// <summary>The room-technology interface ("TV") of the property of a room row's room.</summary>
        internal StrutturericettiveInterfacciamenti GetInterfacciamentobyprerisorsa(int idprenotazionerisorsa)
        {
            // First throws when the row does not exist. The context is closed before
            // GetInterfacciamento opens its own.
            int idstruttura;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
                idstruttura = DNROC.prenotazionirisorse.Where(x => x.Id == idprenotazionerisorsa).Select(x => x.risorse.IdStrutturaRicettiva).First();
            return GetInterfacciamento(idstruttura, "TV");
        }

        /// <summary>Tells URW that a guest left the room nomerisorsa (the request and reply are kept as files).</summary>
        void CheckOutURW(int idcomponente, string nomerisorsa)
        {
            // The voucher and progressive number come from the booking reached through the guest's
            // line. First throws here, outside the try, when the guest does not exist.
            Model.CheckOutURW dato = new Model.CheckOutURW();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.prenotazioni prenotazione = DNROC.prenotazionicomponenti.Where(x => x.Id == idcomponente).Select(x => x.prenotazionidettaglio.prenotazioni).First();
                dato.Voucher = prenotazione.Voucher;
                dato.IdPms = prenotazione.Progressivo.ToString();
            }
            dato.IdStruttura = this.DatiGeneraliHotel().IdURW;
            dato.RoomId = nomerisorsa;
            dato.DataEvento = DateTime.Now;
            string folderpath = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\Telematici\\URW\\";
            if (!Directory.Exists(folderpath))
                Directory.CreateDirectory(folderpath);
            string json = JsonConvert.SerializeObject(new List<Model.CheckOutURW>() { dato });
            File.WriteAllText(folderpath + "checkout" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json", json);
            try
            {
                String risposta = Task.Run(async () => await LibreriaWS.Sender.URWSendRequest("", "Checkout", json)).Result;
                File.WriteAllText(folderpath + "respcheckout" + DateTime.Now.ToString("ddMMyyyyhhmmss") + ".json", risposta);
                // A reply that cannot be read is ignored here, unlike CheckinURW, which shows it;
                // only "NOK" shows a message.
                dynamic ctt = JsonConvert.DeserializeObject(risposta);
                if (ctt != null && ctt.esito == "NOK")
                    MessageBox.Show("Errore CHECKOUT URW : " + ctt.errori);
            }
            catch (Exception)
            {
            }
        }
    }

   
}
