/*
 * Reads hotel production data through LibreriaDBContext and turns database rows into
 * AnalisiProduzione model objects held in observable collections. The constructor loads
 * departments, articles with their quota rows, goods groups, and accommodation structures with
 * their closures once, and keeps them in fields that the Carica getters return and the occupancy
 * methods search. Channels, customers, and single descriptions are queried on demand, each through
 * its own short-lived context. The two occupancy methods expand every booked room into one buffer
 * row per night, add up guests and charge values, then fold those rows into one line per room type
 * with buckets for 1, 2, 3 and 4 or more guests and averages. The short overloads pass null as the
 * final argument to the wider overloads of this partial class.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using LibreriaHotel;
using Libreria.Model;
using Libreria.DataContext;
using Libreria;
using AnalisiProduzione.Model;
using Controlli;
using Microsoft.EntityFrameworkCore;

namespace AnalisiProduzione.DataAccess
{
    // Definisce un provider di dati : in parole semplici, riceve tutti i dati dall'origine o influisce.
    // Disaccoppia il codice tra l'origine dati e l'uso dei dati
    public partial class AnalisiProduzioneProvider
    {
        /// <summary>
        /// Filled only in the constructor and handed out by reference, so every caller of the
        /// getters shares and can change the same collection instances.
        /// </summary>
        ObservableCollection<AnalisiProduzione.Model.Reparti> listareparti;
        ObservableCollection<AnalisiProduzione.Model.Servizi> listaservizi;
        ObservableCollection<AnalisiProduzione.Model.Gruppimerce> listagruppimerce;
        ObservableCollection<AnalisiProduzione.Model.Strutturericettive> listastrutture;
        /// <summary>
        /// Loads all four lookup lists at construction, so the instance keeps a snapshot, and later
        /// database changes are not seen by the getters.
        /// </summary>
        public AnalisiProduzioneProvider()
        {
            // This first collection is only a staging list and is replaced by a sorted copy once
            // every department has been added.
            listareparti = new ObservableCollection<Reparti>();
            // One context serves all four loads and is disposed when the constructor ends.
            using (LibreriaDBContext liberiadb = new LibreriaDBContext())
            {
                //Carico i reparti
                foreach (Libreria.Model.reparti itemD in liberiadb.reparti)
                {
                    var item = new AnalisiProduzione.Model.Reparti();
                    // Each department row becomes a model object by having its properties copied
                    // through GestioneDB.CopiaProprieta.
                    GestioneDB.CopiaProprieta(itemD, item);
                    listareparti.Add(item);
                }
                // ObservableCollection cannot sort in place, so a new collection ordered by
                // Descrizione replaces the staging one.
                listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione));
                //carico la lista dei servizi e prodotti
                listaservizi = new ObservableCollection<AnalisiProduzione.Model.Servizi>();
                // Each article is projected together with the quota rows whose IdServizio equals
                // its Id. An article with no quotas gets an empty list, and ToList runs the query
                // before the loop.
                var servizija = (liberiadb.articoli.Select(r => new {
                    articoli = r,
                    serviziquote = liberiadb.serviziquote.Where(s => s.IdServizio == r.Id).ToList()
                }).ToList());
                // Mapping delle classi in classi del Provider
                foreach (var iditem in servizija)
                {
                    var item = new AnalisiProduzione.Model.Servizi();
                    GestioneDB.CopiaProprieta(iditem.articoli, item);
                    listaservizi.Add(item);
                    // ListaQuote is created for every service, even when it has no quotas, so
                    // later code can call Count and Where on it without a null check. Adding the
                    // item first is harmless because the list holds a reference.
                    item.ListaQuote = new ObservableCollection<AnalisiProduzione.Model.Serviziquote>();
                    foreach (var itemQ in iditem.serviziquote)
                    {
                        var item1 = new AnalisiProduzione.Model.Serviziquote();
                        GestioneDB.CopiaProprieta(itemQ, item1);
                        item.ListaQuote.Add(item1);
                    }
                }
                //Carico i gruppi merce
                listagruppimerce = new ObservableCollection<Gruppimerce>();
                // Goods groups keep database order because, unlike departments, they are not
                // sorted.
                foreach (Libreria.Model.gruppimerce itemD in liberiadb.gruppimerce)
                {
                    var item = new AnalisiProduzione.Model.Gruppimerce();
                    GestioneDB.CopiaProprieta(itemD, item);
                    listagruppimerce.Add(item);
                }
                //carico le strutture e le relative chiusure
                listastrutture = new ObservableCollection<Strutturericettive>();
                // Same pattern as the articles: each structure carries the closure rows whose
                // IdStrutturaRicettiva matches its Id.
                var liststrutture = liberiadb.strutturericettive.Select(r => new
                {
                    strutturericettive = r,
                    strutturericettivechiusure = liberiadb.strutturericettivechiusure.Where(s => s.IdStrutturaRicettiva == r.Id).ToList()
                }).ToList();
                // Mapping delle classi in classi del Provider
                foreach (var iditem in liststrutture)
                {
                    var item = new AnalisiProduzione.Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(iditem.strutturericettive, item);
                    // ListaChiusure is always assigned, so GiornoChiuso can search it even for a
                    // structure with no closures.
                    item.ListaChiusure = new ObservableCollection<AnalisiProduzione.Model.Strutturericettivechiusure>();
                    foreach (var itemQ in iditem.strutturericettivechiusure)
                    {
                        var item1 = new AnalisiProduzione.Model.Strutturericettivechiusure();
                        GestioneDB.CopiaProprieta(itemQ, item1);
                        item.ListaChiusure.Add(item1);
                    }
                    listastrutture.Add(item);
                }
            }
        }
        /// <summary>
        /// Carica tutto l'elenco dei servizi di ogni tipo
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Servizi> CaricaServizi()
        {
            // Returns the cached instance built in the constructor, not a fresh database read.
            return listaservizi;
        }
        /// <summary>
        /// carica tutti i reparti presenti in anagrafica
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Reparti> CaricaReparti()
        {
            // Returns the department list already sorted by Descrizione in the constructor.
            return listareparti;
        }
        /// <summary>
        /// carica tutti i gruppi merci configurati in anagrafica
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Gruppimerce> CaricaGruppiMerce()
        {
            // Returns the cached goods groups in the order the database returned them.
            return listagruppimerce;
        }
        /// <summary>
        /// Carica tutti i canali di vendita per tipologia filtrati
        /// </summary>
        /// <param name="tipofiltro"></param>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Canali> CaricaCanali(string tipofiltro)
        {
            // Unlike the cached lists, channels are read again on every call, so each call returns
            // a new collection.
            var listacanali = new ObservableCollection<AnalisiProduzione.Model.Canali>();
            using (LibreriaDBContext liberiadb = new LibreriaDBContext())
            {
                // Only channels whose Tipo equals tipofiltro are copied.
                foreach (Libreria.Model.canali itemdaCanali in liberiadb.canali.Where(x => x.Tipo == tipofiltro))
                {
                    var item = new AnalisiProduzione.Model.Canali();
                    GestioneDB.CopiaProprieta(itemdaCanali, item);
                    listacanali.Add(item);
                }
            }
            return listacanali;
        }
        /// <summary>
        /// Carica tutti i clienti ufficiali
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Clifor> CaricaClifor()
        {
            ObservableCollection<AnalisiProduzione.Model.Clifor> listaclifor = new ObservableCollection<Clifor>();
            using (var liberiadb = new LibreriaDBContext())
            {
                // The inner join drops any customer with no matching anagrafica row, and the where
                // clause keeps only customers whose htlTipoCliente is set. Only the id, code and
                // name are projected, so the query fetches just those columns.
                var cliforlist = (from Tclifor in liberiadb.clifor
                                  join Tanagr in liberiadb.anagrafica on Tclifor.IdAnagrafica equals Tanagr.Id
                                  where Tclifor.htlTipoCliente != null
                                  select new { Tclifor, Tanagr })
                                  .Select(x => new {cliforid= x.Tclifor.Id, cliforcodice=x.Tclifor.Codice, ragionprinevane=x.Tanagr.RagionprineVane })
                                  .ToList();
                // The three fields are copied by hand because the projection is an anonymous type
                // and not an entity.
                foreach (var item in cliforlist)
                {
                    var itemnew = new AnalisiProduzione.Model.Clifor();
                    itemnew.Id = item.cliforid;
                    itemnew.Codice = item.cliforcodice;
                    itemnew.RagionprineVane = item.ragionprinevane;
                    listaclifor.Add(itemnew);
                }
            }
            return listaclifor;
        }
        /// <summary>
        /// Ritorna tutta la lista delle strutture ricettive con le relative chiusure e box
        /// </summary>
        /// <returns></returns>
        internal ObservableCollection<AnalisiProduzione.Model.Strutturericettive> CaricaStrutture()
        {
            return listastrutture;
        }
        internal ObservableCollection<AnalisiProduzione.Model.Addebiti> CaricaAddebiti(int idstruttura, DateTime datainizio, DateTime datafine, bool swcanali, bool swtutti, bool swscorporocommissioni)
        {
            // Forwards with null as the extra argument, placed just before the commission flag.
            return CaricaAddebiti(idstruttura, datainizio, datafine, swcanali, swtutti, null, swscorporocommissioni);
        }

        /// <summary>
        /// Returns results through out parameters. On an unknown id the code is 0 and the name is
        /// the id followed by " INESISTENTE".
        /// </summary>
        internal void DescrizioneClifor(int idclifor, out int codice, out string ragione)
        {
            // Each call opens and disposes bridator own context, so no tracked state is shared between
            // lookups.
            using (var db = new LibreriaDBContext())
            {
                // The out parameters get defaults first, so both are assigned whether or not the
                // query finds a row.
                ragione = string.Empty;
                codice = 0;
                var query = (from Tclifor in db.clifor
                             join Tanag in db.anagrafica
                             on Tclifor.IdAnagrafica equals Tanag.Id
                             where Tclifor.Id == idclifor
                             select new
                             {
                                 Codice = Tclifor.Codice,
                                 RagionprineVane = Tanag.RagionprineVane
                             }).FirstOrDefault();
                // Example: idclifor 42 with no matching row gives codice 0 and ragione "42
                // INESISTENTE".
                if (query == null)
                    ragione = idclifor.ToString() + " INESISTENTE";
                else
                {
                    ragione = query.RagionprineVane;
                    codice = query.Codice;
                }
            }
        }

        /// <summary>
        /// Opens its own context for a single lookup of a channel description by id.
        /// </summary>
        internal string DescrizioneCanale(int idcanale)
        {
            string descrizione = string.Empty;
            using (var db = new LibreriaDBContext())
            {
                // Takes the first channel with that Id, or null when there is none.
                var query = db.canali.FirstOrDefault(x => x.Id == idcanale);
                // As with customers, an unknown channel yields bridator id plus " INESISTENTE" rather
                // than null or an exception.
                if (query == null)
                    descrizione = idcanale.ToString() + " INESISTENTE";
                else
                    descrizione = query.Descrizione;
            }
            return descrizione;
        }

        internal void AggiornaComponenti(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<StampaCanale> listastampa, string tipocanale)
        {
            // Forwards with null as the extra argument to the wider overload.
            AggiornaComponenti(idstruttura, datainizio, datafine, listastampa, tipocanale, null);
        }

        internal ObservableCollection<ScorporoArrangiamenti> ScorporoArrangiamenti(int idstruttura, DateTime datainizio, DateTime datafine, int tipo)
        {
            // Forwards with null as the extra argument to the wider overload.
            return ScorporoArrangiamenti(idstruttura, datainizio, datafine, tipo, null);
        }

        internal void AggiornaCamere(int idstruttura, DateTime datainizio, DateTime datafine, ObservableCollection<StampaCanale> listastampa, string tipocanale)
        {
            // Forwards with null as the extra argument to the wider overload.
            AggiornaCamere(idstruttura, datainizio, datafine, listastampa, tipocanale, null);
        }

        /// <summary>
        /// Checks the cached closures only and does not query the database. First throws
        /// InvalidOperationException when idstruttura matches no cached structure, including when
        /// it is 0.
        /// </summary>
        private bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool chiuso = false;
            // Both ends of a closure are inclusive. Example: a closure from the 10th to the 12th
            // makes the 10th, 11th and 12th closed days.
            var elenco = listastrutture.First(x => x.Id == idstruttura).ListaChiusure.FirstOrDefault(w => w.DataInizio <= giorno && w.DataFine >= giorno);
            if (elenco != null)
                chiuso = true;
            return chiuso;
        }

        /// <summary>
        /// Builds one output line per room type. The guest buckets count room-nights, the values
        /// sum the net charges for those nights, and the averages are value per room-night.
        /// </summary>
        internal ObservableCollection<StampaOccupazione> CaricaDatiAnalisiOccupazione(int idstruttura, DateTime datainizio, DateTime datafine, bool swscorporocommissioni, Clifor cliforfiltro, Canali canalefiltro)
        {
            // First throws if no cached department has TipoProduzione 1, so the method needs one
            // to exist.
            int idreparto = listareparti.First(x => x.TipoProduzione == 1).Id;
            var l = new ObservableCollection<StampaOccupazione>();
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                // The timeout is raised to 300 seconds for the queries below, which can scan a
                // whole period of charges and bookings.
                db.Database.SetCommandTimeout(300);
                // Selects rooms whose type has Tipo "C" and is not marked as overbooking. An
                // idstruttura of 0 means all structures.
                var ListaTipologieRisorse = (from Trisorse in db.risorse
                                             join Ttipol in db.tipologierisorse on Trisorse.IdTipologieRisorse equals Ttipol.Id
                                             where (idstruttura == 0 || Trisorse.IdStrutturaRicettiva == idstruttura) && Ttipol.Tipo == "C" && (Ttipol.swOverbooking == null || Ttipol.swOverbooking == false)
                                             select new { risorse = Trisorse, tipologierisorse = Ttipol }).ToList();
                foreach (var item in ListaTipologieRisorse)
                {
                    // A room counts when its validity window overlaps the period, and a null or
                    // zero start or end is treated as open. Example: a room valid from 15 March
                    // with no end date is kept for a period of 1–31 March.
                    if ((FunzioniNumeriche.IsNullOrZero(item.risorse.DataInizio) || item.risorse.DataInizio <= datafine) && (FunzioniNumeriche.IsNullOrZero(item.risorse.DataFine) || item.risorse.DataFine >= datainizio))
                    {
                        // One line per room type. IdRisorsa on the output line holds the type Id,
                        // and CodiceCamera comes from the first room of that type met in the loop.
                        var x = l.FirstOrDefault(x => x.IdRisorsa == item.tipologierisorse.Id);
                        if (x == null)
                        {
                            x = new StampaOccupazione()
                            {
                                IdRisorsa = item.tipologierisorse.Id,
                                CodiceCamera = item.risorse.Codice,
                                CodiceTipologia = item.tipologierisorse.Codice,
                                DescrizioneTipologia = item.tipologierisorse.Descrizione,
                            };
                            l.Add(x);
                        }
                    }
                }

                // Charges are chosen by DataAddebito within the period and must belong to a
                // booking component. Bookings excluded from production or in state "EA" are left
                // out. ToList loads them all into memory, because they are searched once per night
                // and component below.
                var ListaAddebiti = (from Tadd in db.addebiti
                                     where Tadd.DataAddebito >= datainizio && Tadd.DataAddebito <= datafine
                                             && Tadd.IdPrenotazioniComponenti != null
                                             && (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null || Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true)
                                             && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato != "EA"
                                     select new
                                     {
                                         idcomponente = (int?)Tadd.IdPrenotazioniComponenti,
                                         dataerogazione = Tadd.DataErogazione,
                                         quantita = Tadd.Quantita,
                                         valore = Tadd.Valore,
                                         sconto = Tadd.Sconto,
                                         swricavomediosoggiorno = Tadd.reparti.swRicavoMedioSoggiorno,
                                         tiposervizio = Tadd.articoli.htlTipoServizio,
                                         idservizio = Tadd.IdServizi
                                     }).ToList();

                // This query stays an IQueryable with no ToList, so the optional customer and
                // channel filters below become part of the SQL that runs when the foreach
                // enumerates it. It drops states CA, CC and EA and stays where arrival equals
                // departure, and it keeps a stay only when arrival <= datafine and departure >
                // datainizio. Bookings with no structure match any idstruttura.
                var ListaPrenotazioni = (from Tprer in db.prenotazionirisorse
                                         where Tprer.prenotazionidettaglio.prenotazioni.Stato != "CA" && Tprer.prenotazionidettaglio.prenotazioni.Stato != "CC" && Tprer.prenotazionidettaglio.prenotazioni.Stato != "EA"
                                             && Tprer.prenotazionidettaglio.DataArrivo != Tprer.prenotazionidettaglio.DataPartenza
                                             && Tprer.prenotazionidettaglio.DataArrivo <= datafine
                                             && Tprer.prenotazionidettaglio.DataPartenza > datainizio
                                             && (idstruttura == 0 || Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura || Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null)
                                             && Tprer.risorse.tipologierisorse.Tipo == "C"
                                         select new { datainizio = (DateTime?)Tprer.DataInizio, datafine = (DateTime?)Tprer.DataFine, swnuovoarrivo = (bool?)Tprer.swNuovoArrivo,
                                             dataarrivo = Tprer.prenotazionidettaglio.DataArrivo, datapartenza = Tprer.prenotazionidettaglio.DataPartenza, commissioneprenotazione = Tprer.prenotazionidettaglio.prenotazioni.Commissione, 
                                             idcanale = Tprer.prenotazionidettaglio.prenotazioni.IdCanale, idclifor = Tprer.prenotazionidettaglio.prenotazioni.IdClifor, commissioneagenzia = Tprer.prenotazionidettaglio.prenotazioni.clifor.htlCommissione,
                                             idrisorsa = Tprer.IdRisorsa, idtipologia = Tprer.risorse.IdTipologieRisorse, numeroospiti = Tprer.NumeroOspiti, componenti = Tprer.prenotazionicomponentirisorse.Select(x => x.prenotazionicomponenti).Select(x => new { idcomponente = x.Id }),
                                             arrangiamenti = Tprer.prenotazionidettaglio.prenotazioniaddebiti.Where(x => x.articoli.htlTipoServizio == "A").Select(Tpreadd => new {idservizio = Tpreadd.IdServizio, datainizio = Tpreadd.DataInizio, datafine = Tpreadd.DataFine})
                                         });

                // Composing Where on the deferred query filters in the database, not in memory.
                if (cliforfiltro != null)
                    ListaPrenotazioni = ListaPrenotazioni.Where(x => x.idclifor == cliforfiltro.Id);

                if (canalefiltro != null)
                    ListaPrenotazioni = ListaPrenotazioni.Where(x => x.idcanale == canalefiltro.Id);

                // Buffer with one row per night, room and room type, shared by all bookings that
                // use that room on that night.
                var TamponeOccupazione = new ObservableCollection<TamponeOccupazione>();
                foreach (var item in ListaPrenotazioni)
                {
                    // A room's own start date overrides the booking arrival when it is set and not
                    // zero.
                    DateTime datainizioprenotazione = item.dataarrivo;
                    if (!FunzioniNumeriche.IsNullOrZero(item.datainizio))
                        datainizioprenotazione = (DateTime)item.datainizio;
                    // The departure day is not a night, so a stay ends the day before departure
                    // unless the room has bridator own end date.
                    DateTime datafineprenotazione = item.datapartenza.AddDays(-1);
                    if (!FunzioniNumeriche.IsNullOrZero(item.datafine))
                        datafineprenotazione = (DateTime)item.datafine;

                    // Clamping to the period: for a period of 1–31 March, an arrival on 28
                    // February and a departure on 3 March give nights from 1 March to 2 March.
                    if (datainizioprenotazione < datainizio)
                        datainizioprenotazione = datainizio;

                    if (datafineprenotazione > datafine)
                        datafineprenotazione = datafine;                

                    // After clamping, this fails only when the room's own dates lie wholly outside
                    // the period, so no nights are added for it.
                    if (datainizioprenotazione <= datafine && datafineprenotazione >= datainizio)
                    {
                        for (var giorno = datainizioprenotazione; giorno <= datafineprenotazione; giorno = giorno.AddDays(1))
                        {
                            // Linear search of the buffer for the row matching this night, room
                            // and type.
                            var x = TamponeOccupazione.FirstOrDefault(x => x.Data == giorno && x.IdRisorsa == item.idrisorsa && x.IdTipologia == item.idtipologia);
                            if (x == null)
                            {
                                x = new TamponeOccupazione()
                                {
                                    Data = giorno,
                                    IdRisorsa = item.idrisorsa,
                                    IdTipologia = item.idtipologia
                                };
                                TamponeOccupazione.Add(x);
                            }
                            // Guests are added together, so two bookings on the same room and
                            // night form one row with their combined guests, and that row falls
                            // into a larger bucket.
                            x.NumeroOspiti += item.numeroospiti;

                            foreach (var itemp in item.componenti)
                            {
                                // The two bounds on the same value mean the charge's
                                // DataErogazione must equal this night. Zero-quantity charges are
                                // skipped.
                                var result = ListaAddebiti.Where(m => m.idcomponente == itemp.idcomponente && m.quantita != 0 && m.dataerogazione >= x.Data && m.dataerogazione <= x.Data);
                                foreach (var ritornoadd in result)
                                {
                                    // Net value: (100 - 10) * 2 gives 180.
                                    decimal valoretmp = (ritornoadd.valore - ritornoadd.sconto) * ritornoadd.quantita;
                                    // Arrangement charges (type "A") always count. Other charges
                                    // count only when their department has swRicavoMedioSoggiorno
                                    // set.
                                    if ((ritornoadd.tiposervizio != "A" && ritornoadd.swricavomediosoggiorno == true) || ritornoadd.tiposervizio == "A")
                                    {
                                        // The commission is taken off only for arrangement charges
                                        // on bookings with a customer. The booking's own
                                        // commission, when set, overrides the agency commission
                                        // from the customer. Example: 180 at 10 percent gives 180
                                        // - 18.00 = 162.
                                        if (swscorporocommissioni && ritornoadd.tiposervizio == "A" && item.idclifor != null)
                                        {
                                            decimal valorecommissione = 0;
                                            if (!FunzioniNumeriche.IsNullOrZero(item.commissioneagenzia))
                                                valorecommissione = (decimal)item.commissioneagenzia;
                                            if (!FunzioniNumeriche.IsNullOrZero(item.commissioneprenotazione))
                                                valorecommissione = (decimal)item.commissioneprenotazione;
                                            if (valorecommissione != 0)
                                                valoretmp -= FunzioniNumeriche.Arrotonda((valoretmp * valorecommissione) / 100, 2);
                                        }
                                        x.Valore += valoretmp;
                                    }
                                }

                                // SE CI SONO I SERVIZIO QUOTA, SOTTRAGGO L'IMPORTO DA CASACOSTO
                                var itemarr = item.arrangiamenti.FirstOrDefault(x => x.idservizio != null && x.datainizio <= giorno && x.datafine >= giorno);
                                if (itemarr != null)
                                {
                                    // The service and its quotas come from the cached list loaded
                                    // in the constructor, not from the database.
                                    var itemserv = listaservizi.FirstOrDefault(x => x.Id == itemarr.idservizio);
                                    if (itemserv != null && itemserv.ListaQuote.Count() > 0)
                                    {
                                        // Uses the quota row with the latest DataDecorrenza on or
                                        // before the night. Example: rows from 1 January and 1
                                        // June give the 1 January row for a night in March.
                                        var quoteserv = itemserv.ListaQuote.Where(o => o.DataDecorrenza <= x.Data).OrderByDescending(o => o.DataDecorrenza).FirstOrDefault();
                                        if (quoteserv != null)
                                        {
                                            // Slot 0 holds the total of the four department quotas
                                            // in slots 1–4. Example: 5, 3, 0 and 2 subtract 10
                                            // from the night's value.
                                            decimal[] quote = new decimal[5];
                                            quote[1] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto01);
                                            quote[2] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto02);
                                            quote[3] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto03);
                                            quote[4] = FunzioniNumeriche.ToDecimal(quoteserv.QuotaReparto04);
                                            quote[0] = quote[1] + quote[2] + quote[3] + quote[4];                                           
                                            if (quote[0] != 0)
                                                x.Valore -= quote[0];
                                        }
                                    }
                                }
                            }
                        }
                    }
                }

                // Each buffer row is one room-night. It is matched to its type line through
                // IdRisorsa, which stores the type Id, and rows whose type was not kept in the
                // room list above are dropped.
                foreach (var item in TamponeOccupazione)
                {
                    var x = l.FirstOrDefault(x => x.IdRisorsa == item.IdTipologia);
                    if (x != null)
                    {
                        // Zero guests, like four or more, fall to the default case and count in
                        // bucket 4.
                        switch (item.NumeroOspiti)
                        {
                            case 1:
                                ++x.Quantita1; x.Valore1 = x.Valore1 + item.Valore;
                                break;
                            case 2:
                                ++x.Quantita2; x.Valore2 = x.Valore2 + item.Valore;
                                break;
                            case 3:
                                ++x.Quantita3; x.Valore3 = x.Valore3 + item.Valore;
                                break;
                            default:
                                ++x.Quantita4; x.Valore4 = x.Valore4 + item.Valore;
                                break;
                        }
                    }
                }
            }
            // Example: Valore1 270 over Quantita1 3 gives Media1 90.00.
            foreach (var item in l)
            {
                // An average is set only when both value and count are non-zero, which avoids
                // dividing by zero. Otherwise it keeps bridator default.
                if (item.Valore1 != 0 && item.Quantita1 > 0)
                    item.Media1 = FunzioniNumeriche.Arrotonda(item.Valore1 / item.Quantita1, 2);
                if (item.Valore2 != 0 && item.Quantita2 > 0)
                    item.Media2 = FunzioniNumeriche.Arrotonda(item.Valore2 / item.Quantita2, 2);
                if (item.Valore3 != 0 && item.Quantita3 > 0)
                    item.Media3 = FunzioniNumeriche.Arrotonda(item.Valore3 / item.Quantita3, 2);
                if (item.Valore4 != 0 && item.Quantita4 > 0)
                    item.Media4 = FunzioniNumeriche.Arrotonda(item.Valore4 / item.Quantita4, 2);
            }
            // The result is a new collection ordered by CodiceTipologia, because the lines were
            // built in the order the room types were first met.
            ObservableCollection<StampaOccupazione> listaAppoggio = new ObservableCollection<StampaOccupazione>(l.ToList().OrderBy(o => o.CodiceTipologia));
            return listaAppoggio;
        }

        #region TUI
        /// <summary>
        /// A simpler variant of the same analysis. It has no commission deduction, no quota
        /// subtraction and no channel filter, and it counts charges from at most two components per
        /// room-night.
        /// </summary>
        internal ObservableCollection<StampaOccupazione> CaricaDatiAnalisiOccupazioneTUI(int idstruttura, DateTime datainizio, DateTime datafine, Clifor cliforfiltro)
        {
            // First throws if no cached department has TipoProduzione 1.
            var idtiporeparto = listareparti.First(x => x.TipoProduzione == 1).Id;
            ObservableCollection<StampaOccupazione> lista = new ObservableCollection<StampaOccupazione>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                db.Database.SetCommandTimeout(300);
                // The same room and type selection as in CaricaDatiAnalisiOccupazione, written as
                // a method-syntax join.
                var allistanza = db.risorse.Join(
                    db.tipologierisorse,
                    Trisorse => Trisorse.IdTipologieRisorse,
                    Ttipol => Ttipol.Id,
                    (Trisorse, Ttipol) => new { Trisorse, Ttipol })
                    .Where(x => (idstruttura == 0 || x.Trisorse.IdStrutturaRicettiva == idstruttura) && x.Ttipol.Tipo == "C" && (x.Ttipol.swOverbooking == null || x.Ttipol.swOverbooking == false))
                    .Select(x => new { risorse = x.Trisorse, tipologierisorse = x.Ttipol })
                    .ToList();
                foreach (var item in allistanza)
                {
                    //Per le Camere uso la tipologia
                    if ((item.risorse.DataInizio.IsNullOrZero() || item.risorse.DataInizio <= datafine) && (item.risorse.DataFine.IsNullOrZero() || item.risorse.DataFine >= datainizio))
                    {
                        // Rooms are grouped by type, as in the other method, with IdRisorsa
                        // holding the type Id.
                        var rigaistanza = lista.FirstOrDefault(x => x.IdRisorsa == item.tipologierisorse.Id);
                        if (rigaistanza == null)
                        {
                            rigaistanza = new StampaOccupazione() { IdRisorsa = item.tipologierisorse.Id, CodiceCamera = item.risorse.Codice, CodiceTipologia = item.tipologierisorse.Codice, DescrizioneTipologia = item.tipologierisorse.Descrizione };
                            lista.Add(rigaistanza);
                        }
                    }
                }
                // Only an alias for the charges set, and no query runs here.
                var tapiadd = db.addebiti;

                /*Il codice de programma seguente utilizza la classe AnonymousType 
                 * il conto viene fatto in data di erogazione
                 */
                var addlist = tapiadd.Where(Tadd => Tadd.DataAddebito >= datainizio && Tadd.DataAddebito <= datafine && Tadd.IdPrenotazioniComponenti != null && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true && Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato != "EA").Select(Tadd => new
                {
                    idcomponente = Tadd.IdPrenotazioniComponenti,
                    dataerogazione = Tadd.DataErogazione,
                    quantita=Tadd.Quantita,
                    valore=Tadd.Valore,
                    sconto=Tadd.Sconto,
                    swricavomediosoggiorno=Tadd.reparti.swRicavoMedioSoggiorno,
                    tiposervizio=Tadd.articoli.htlTipoServizio,
                    idservizio=Tadd.IdServizi
                }).ToList();

                // Deferred query with the same booking filters as the other method, so the
                // optional customer filter is applied in SQL.
                var prenotazionirisorse = db.prenotazionirisorse.Where(Tprer => Tprer.prenotazionidettaglio.prenotazioni.Stato != "CA"
                    && Tprer.prenotazionidettaglio.prenotazioni.Stato != "CC"
                    && Tprer.prenotazionidettaglio.prenotazioni.Stato != "EA"
                    && Tprer.prenotazionidettaglio.DataArrivo != Tprer.prenotazionidettaglio.DataPartenza
                    && Tprer.prenotazionidettaglio.DataArrivo <= datafine
                    && Tprer.prenotazionidettaglio.DataPartenza > datainizio
                    && ((idstruttura == 0)
                    || (Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura)
                    || (Tprer.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null))
                    && Tprer.risorse.tipologierisorse.Tipo == "C"
                ).Select(Tprer => new
                {
                    datainizio = Tprer.DataInizio,
                    datafine = Tprer.DataFine,
                    swnuovoarrivo = Tprer.swNuovoArrivo,
                    dataarrivo = Tprer.prenotazionidettaglio.DataArrivo,
                    datapartenza = Tprer.prenotazionidettaglio.DataPartenza,
                    commissioneprenotazione = Tprer.prenotazionidettaglio.prenotazioni.Commissione,
                    idcanale = Tprer.prenotazionidettaglio.prenotazioni.IdCanale,
                    idclifor = Tprer.prenotazionidettaglio.prenotazioni.IdClifor,
                    commissioneagenzia = Tprer.prenotazionidettaglio.prenotazioni.clifor.htlCommissione,
                    idrisorsa = Tprer.IdRisorsa,//Camera
                    idtipologia = Tprer.risorse.IdTipologieRisorse, //Tipologia
                    numeroospiti = Tprer.NumeroOspiti,//Arrangiamento
                    componenti = Tprer.prenotazionicomponentirisorse.Select(x => x.prenotazionicomponenti).Select(Tcomp => new
                    {
                        idcomponente = Tcomp.Id,//componenti di una prenotazione
                    }),
                    arrangiamenti = Tprer.prenotazionidettaglio.prenotazioniaddebiti.Where(Tpreadd => Tpreadd.articoli.htlTipoServizio == "A").Select(Tpreadd => new {
                        idservizio = Tpreadd.IdServizio,
                        datainizio=Tpreadd.DataInizio,
                        datafine=Tpreadd.DataFine
                    })
                });
                // Only a customer filter is offered in this variant.
                if (cliforfiltro != null)
                {
                    prenotazionirisorse = prenotazionirisorse.Where(x => x.idclifor == cliforfiltro.Id);
                }
                ObservableCollection<TamponeOccupazione> listatampone = new ObservableCollection<TamponeOccupazione>();
                foreach (var item in prenotazionirisorse)
                {
                    // Night range rule: the room's own dates override arrival and departure minus
                    // one day, and both ends are then clamped to the period.
                    DateTime datainizio2 = item.dataarrivo; ;
                    if (!item.datainizio.IsNullOrZero()) datainizio2 = item.datainizio.Value;
                    DateTime datafine2 = item.datapartenza.AddDays(-1);
                    if (!item.datafine.IsNullOrZero()) datafine2 = item.datafine.Value;
                    if (datainizio2 < datainizio) datainizio2 = datainizio;
                    if (datafine2 > datafine) datafine2 = datafine;
                    if (datainizio2 <= datafine && datafine2 >= datainizio)
                    {
                        // One buffer row per night from datainizio2 to datafine2 inclusive.
                        for (DateTime giorno = datainizio2; giorno <= datafine2; giorno = giorno.AddDays(1))
                        {
                            var tamponeoccupazione = listatampone.FirstOrDefault(x => x.Data == giorno && x.IdRisorsa == item.idrisorsa && x.IdTipologia == item.idtipologia);
                            if (tamponeoccupazione == null)
                            {
                                tamponeoccupazione = new TamponeOccupazione() { Data = giorno, IdRisorsa = item.idrisorsa, IdTipologia = item.idtipologia };
                                listatampone.Add(tamponeoccupazione);
                            }
                            // Guests sharing a room on the same night are added together, which
                            // decides their bucket below.
                            tamponeoccupazione.NumeroOspiti = tamponeoccupazione.NumeroOspiti + item.numeroospiti;
                            // Counts components in the order the query yields them. Only the first
                            // two contribute charges, and later ones are skipped.
                            int i = 0;
                            foreach (var itemp in item.componenti)
                            {
                                i++;
                                //il valore del servizio ripartito per gli ospiti
                                if (i <= 2)
                                {
                                    // A charge counts when it belongs to this component, its
                                    // DataErogazione equals the night, and its department has
                                    // swRicavoMedioSoggiorno set or it is an arrangement.
                                    // Zero-quantity charges simply add 0.
                                    foreach(var x in addlist.Where(x=>x.idcomponente==itemp.idcomponente && x.dataerogazione==giorno && (x.swricavomediosoggiorno==true || x.tiposervizio=="A")))
                                    {
                                        // Example: (80 - 0) * 1 adds 80 to the night's value.
                                        decimal valore = (x.valore - x.sconto) * x.quantita;
                                        tamponeoccupazione.Valore = tamponeoccupazione.Valore + valore;
                                    }
                                }
                            }

                        }

                    }
                }
                //filtro per le righe di prenotazione
                foreach (var item in listatampone)
                {
                    // Room-nights are folded into the type line whose IdRisorsa equals the night's
                    // type. Types not listed above are ignored.
                    var stampariga = lista.FirstOrDefault(x => x.IdRisorsa == item.IdTipologia);
                    if (stampariga != null)
                    {
                        // Zero guests, like four or more, land in bucket 4 through the default
                        // case.
                        switch (item.NumeroOspiti)
                        {
                            case 1:
                                stampariga.Quantita1++;
                                stampariga.Valore1 = stampariga.Valore1 + item.Valore;
                                break;
                            case 2:
                                stampariga.Quantita2++;
                                stampariga.Valore2 = stampariga.Valore2 + item.Valore;
                                break;
                            case 3:
                                stampariga.Quantita3++;
                                stampariga.Valore3 = stampariga.Valore3 + item.Valore;
                                break;
                            //4 o piu
                            default:
                                stampariga.Quantita4++;
                                stampariga.Valore4 = stampariga.Valore4 + item.Valore;
                                break;
                        }
                    }
                }

                //conteggio medie
                foreach (StampaOccupazione rigaistanza in lista)
                {
                    // The average is computed only when both value and count are nonzero, so a
                    // bucket with nights but no charges keeps bridator default average. Example: 350
                    // over 4 nights gives 87.50.
                    if (rigaistanza.Valore1 != decimal.Zero && rigaistanza.Quantita1 != 0) rigaistanza.Media1 = (rigaistanza.Valore1 / rigaistanza.Quantita1).Arrotonda(2);
                    if (rigaistanza.Valore2 != decimal.Zero && rigaistanza.Quantita2 != 0) rigaistanza.Media2 = (rigaistanza.Valore2 / rigaistanza.Quantita2).Arrotonda(2);
                    if (rigaistanza.Valore3 != decimal.Zero && rigaistanza.Quantita3 != 0) rigaistanza.Media3 = (rigaistanza.Valore3 / rigaistanza.Quantita3).Arrotonda(2);
                    if (rigaistanza.Valore4 != decimal.Zero && rigaistanza.Quantita4 != 0) rigaistanza.Media4 = (rigaistanza.Valore4 / rigaistanza.Quantita4).Arrotonda(2);
                }
            }
            // Returns a new collection ordered by CodiceTipologia, not the working list.
            ObservableCollection<StampaOccupazione> listaordinata = new ObservableCollection<StampaOccupazione>(lista.OrderBy(o => o.CodiceTipologia));
            return listaordinata;
        }
        #endregion TUI
    }
}
