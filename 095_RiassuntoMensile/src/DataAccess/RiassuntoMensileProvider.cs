/*
 * Loads the data of the monthly summary and stores its budgets. The constructor reads all
 * departments (sorted by description) and all services with their quotes in one context. It keeps
 * them in fields that CaricaReparti and CaricaServizi hand out as the same instances, and takes
 * from them the id of the first department with TipoProduzione 1 as the accommodation department.
 * The other methods each open their own context. They read channels, properties and a period's
 * charges, write and read budgets per property, department, month and year, and count room-nights,
 * guests and guests per arrangement.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace RiassuntoMensile.DataAccess
{
    public class RiassuntoMensileProvider
    {
        /// <summary>
        /// Departments read once by the constructor and sorted by Descrizione; CaricaReparti
        /// returns this very instance.
        /// </summary>
        ObservableCollection<Model.Reparti> listareparti; 
        /// <summary>
        /// Services read once by the constructor with their quotes; CaricaPresenzeArrangiamento
        /// takes article codes from here.
        /// </summary>
        ObservableCollection<Model.Servizi> listaservizi;
        /// <summary>
        /// Starts at 1, but the constructor always replaces it with the id found in the
        /// departments, or throws.
        /// </summary>
        int idsoggiorno = 1;
        public RiassuntoMensileProvider()
        {
            listareparti = new ObservableCollection<Model.Reparti> { };
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.reparti item in dbLocal.reparti)
                {
                    RiassuntoMensile.Model.Reparti itemrep = new RiassuntoMensile.Model.Reparti();
                    GestioneDB.CopiaProprieta(item, itemrep);
                    listareparti.Add(itemrep);
                }
                // Replaces the filled collection with a new one in Descrizione order, so the field
                // ends up holding the sorted copy.
                listareparti = new ObservableCollection<Model.Reparti>(listareparti.OrderBy(o => o.Descrizione));

                listaservizi = new ObservableCollection<Model.Servizi>();
                // The string Include loads each article's serviziquote in the same query, so the
                // inner loop finds them filled.
                foreach (Libreria.Model.articoli item in dbLocal.articoli.Include("serviziquote"))
                {
                    RiassuntoMensile.Model.Servizi itemserv = new Model.Servizi();
                    GestioneDB.CopiaProprieta(item, itemserv);
                    listaservizi.Add(itemserv);
                    itemserv.ListaQuote = new ObservableCollection<Model.Serviziquote>();
                    foreach (Libreria.Model.serviziquote itemqta in item.serviziquote )
                    {
                        RiassuntoMensile.Model.Serviziquote itemserv2 = new RiassuntoMensile.Model.Serviziquote();
                        GestioneDB.CopiaProprieta(itemqta, itemserv2);
                        itemserv.ListaQuote.Add(itemserv2);
                    }
                }
            };
            // Runs on the cached list after the context is closed; First throws
            // InvalidOperationException when no department has TipoProduzione 1, so the provider
            // cannot be built then.
            idsoggiorno = listareparti.First(x => x.TipoProduzione == 1).Id;
        }

        /// <summary>
        /// Returns the cached list itself, not a copy, so changes made by one caller are seen by
        /// every later one.
        /// </summary>
        internal ObservableCollection<Model.Servizi> CaricaServizi()
        {
            return listaservizi;
        }

        internal ObservableCollection<Model.Reparti> CaricaReparti()
        {
            return listareparti; 
        }

        /// <summary>
        /// Only channels whose Tipo is "R" are returned.
        /// </summary>
        internal ObservableCollection<Model.Canali> CaricaCanali()
        {
            ObservableCollection<Model.Canali> listacanali = new ObservableCollection<Model.Canali>();
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.canali item in dbLocal.canali.Where(x => x.Tipo == "R"))
                {
                    RiassuntoMensile.Model.Canali itemserv = new Model.Canali();
                    GestioneDB.CopiaProprieta(item, itemserv);
                    listacanali.Add(itemserv);
                }
                return listacanali;
            };
        }

        internal ObservableCollection<LibreriaHotel.Model.Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<LibreriaHotel.Model.Strutturericettive> listatarif = new ObservableCollection<LibreriaHotel.Model.Strutturericettive>();
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.strutturericettive item in dbLocal.strutturericettive)
                {
                    LibreriaHotel.Model.Strutturericettive itemserv = new LibreriaHotel.Model.Strutturericettive();
                    GestioneDB.CopiaProprieta(item, itemserv);
                    listatarif.Add(itemserv);
                }
            };
            return listatarif;
        }

        /// <summary>
        /// Charges of the period, both ends inclusive, that belong to a booking guest whose booking
        /// is not excluded from production (null counts as not excluded), each with a slim copy of
        /// its service and the channel it counts under.
        /// </summary>
        internal ObservableCollection<Model.Addebiti> CaricaAddebiti(int idstruttura, DateTime datainiziomese, DateTime datafinemese)
        {
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                // The query joins several tables over a whole period, so the command timeout is
                // raised to 120 seconds.
                dbLocal.Database.SetCommandTimeout(120);

                ObservableCollection<Model.Addebiti> listaaddebiti = new ObservableCollection<Model.Addebiti>() { };
                var lista = dbLocal.addebiti.Where(Tadd => Tadd.DataAddebito >= datainiziomese && Tadd.DataAddebito <= datafinemese && Tadd.IdPrenotazioniComponenti != null
                                && (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null
                                 || Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true)).
                    Select(  Tadd => new
                        {
                            addebito = Tadd,
                            servizio = Tadd.articoli,
                            idstruttura = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null ? idstruttura :
                                  Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva,
                            canalegpa = Tadd.gestionepuntiaddebito != null && Tadd.gestionepuntiaddebito.canali != null ? Tadd.gestionepuntiaddebito.canali : null,
                            idcanaleea = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA" ? Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdCanale : null,
                            swesclusione = Tadd.IdCassa != null && Tadd.cassa.Sezionale == 9 ? true : false,
                            stato = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato,
                            statocassa = Tadd.cassa.prenotazioni.Stato
                        });
                // A booking without a property takes the idstruttura passed in the projection, so
                // with a property filter those bookings always pass; with 0 no property filter is
                // applied.
                if (idstruttura != 0) lista = lista.Where(x=>x.idstruttura==idstruttura);
                // Below visibility level 9, charges booked on a cash register of Sezionale 9 are
                // left out.
                if(InfoGlobali.LivelloVisibilita!=9) lista = lista.Where(x=>x.swesclusione!=true);

                foreach (var itemrec in lista)
                {
                    RiassuntoMensile.Model.Addebiti itemaaddebiti = new Model.Addebiti();
                    GestioneDB.CopiaProprieta(itemrec.addebito, itemaaddebiti);
                    // Only Id, Descrizione and htlTipoServizio are filled; the quotes are not
                    // copied.
                    itemaaddebiti.Servizio = new Model.Servizi();
                    itemaaddebiti.Servizio.Id = itemrec.servizio.Id;
                    itemaaddebiti.Servizio.Descrizione = itemrec.servizio.Descrizione;
                    itemaaddebiti.Servizio.htlTipoServizio = itemrec.servizio.htlTipoServizio;

                    // The charge point's channel comes first; when it is set the licence branch
                    // below is skipped.
                    if (itemrec.canalegpa != null) itemaaddebiti.CanaleAddebito = itemrec.canalegpa.Id;
                    int? numaux = null;
                    // Only for licence "862" and a charge with no channel yet. Example: booking
                    // state "EA" and cash register booking state "OK" gives cau "OK", so channel
                    // 13; booking state "EA" with an empty cash state stays "EA", so channel 14.
                    if(InfoGlobali.LicenzaUso=="862" && itemaaddebiti.CanaleAddebito==numaux)
                    {
                        string cau = itemrec.stato;
                        if (!String.IsNullOrEmpty(itemrec.statocassa) && cau == "EA") cau = itemrec.statocassa;
                        if(cau=="EA"  ) itemaaddebiti.CanaleAddebito = 14;
                        else itemaaddebiti.CanaleAddebito = 13;

                    }



                    listaaddebiti.Add(itemaaddebiti);
                }

                return new ObservableCollection<Model.Addebiti>(listaaddebiti);
            };
        }

        /// <summary>
        /// Replaces the property's budget for the month: every stored row of property, month and
        /// year is removed, then one row is added per summary line that has a department. A single
        /// save at the end writes deletions and insertions together.
        /// </summary>
        internal void RegistraBudget(int idstruttura, int mese, int anno, ObservableCollection<Model.StampaReparti> elencoreparti)
        {
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                //cancello quelli vecchi
                List<int> listadacanc = dbLocal.budgethotel.Where(x => x.IdStrutturaRicettiva == idstruttura && x.Mese == mese && x.Anno == anno).Select(x => x.Id).ToList();
                foreach (int iddacanc in listadacanc)
                {
                    // Each row is loaded again by its id so the context tracks it and Remove can
                    // delete it.
                    Libreria.Model.budgethotel itemdacanc = dbLocal.budgethotel.First(x=>x.Id== iddacanc);
                    dbLocal.Remove(itemdacanc);
                }

                foreach (RiassuntoMensile.Model.StampaReparti itemrec in elencoreparti.Where(x=>x.IdReparto!=null))
                {
                    // Valore and Valore1 to Valore5 are folded into one figure through
                    // AggiungiValore.
                    decimal? valore = itemrec.Valore.AggiungiValore(itemrec.Valore1).AggiungiValore(itemrec.Valore2).AggiungiValore(itemrec.Valore3).AggiungiValore(itemrec.Valore4).AggiungiValore(itemrec.Valore5);
                    // Lines whose figure is null or zero get no row, so after the call the month
                    // holds only departments with a value.
                    if (valore.IsNullOrZero()) continue;
                    Libreria.Model.budgethotel itemarec = new Libreria.Model.budgethotel();
                    itemarec.IdStrutturaRicettiva = idstruttura;
                    itemarec.IdReparto = itemrec.IdReparto.Value;
                    itemarec.Mese = mese;
                    itemarec.Anno = anno;
                    itemarec.Valore = valore.Value;
                    dbLocal.budgethotel.Add(itemarec);
                }
                GestioneDB.Salvadati(dbLocal);
            }
        }

        /// <summary>
        /// Every month of the year for one property, in the order the database returns them.
        /// </summary>
        internal ObservableCollection<Model.Budgethotel> CaricaBudget(int idstruttura, int anno)
        {
            ObservableCollection<Model.Budgethotel> listatarif = new ObservableCollection<Model.Budgethotel>();
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Libreria.Model.budgethotel item in dbLocal.budgethotel.Where(x=>x.IdStrutturaRicettiva==idstruttura && x.Anno==anno))
                {
                    Model.Budgethotel itemrec = new Model.Budgethotel();
                    GestioneDB.CopiaProprieta(item, itemrec);
                    listatarif.Add(itemrec);
                }
            };
            return listatarif;


        }

        /// <summary>
        /// Returns the stored row for property, month, year and department, or a new one with Id 0
        /// and those four keys set. RegistraBudgetReparto then inserts that new row.
        /// </summary>
        internal Model.Budgethotel CaricaBudgetReparto(int idstruttura, int mese, int anno, int idreparto)
        {
            Model.Budgethotel itemrec = new Model.Budgethotel();
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.budgethotel itemrepdb = dbLocal.budgethotel.FirstOrDefault(x => x.IdStrutturaRicettiva == idstruttura && x.Mese == mese && x.Anno == anno && x.IdReparto==idreparto);
                if (itemrepdb != null) { GestioneDB.CopiaProprieta(itemrepdb, itemrec);}
                else { itemrec.IdStrutturaRicettiva = idstruttura;
                    itemrec.Mese = mese;
                    itemrec.Anno=anno;
                    itemrec.IdReparto = idreparto;
                };
            };
            return itemrec;
        }

        /// <summary>
        /// Inserts, updates or deletes one budget row from its Id and Valore. Example: Id 0 and
        /// Valore 500 adds a row of 500; Id 7 and Valore 0 deletes row 7; Id 7 and Valore 300 sets
        /// row 7 to 300.
        /// </summary>
        internal void RegistraBudgetReparto(Model.Budgethotel itemdarec)
        {
           // Id 0 with Valore 0 means nothing stored and nothing to store, so no context is
           // opened.
           if(itemdarec.Id==0 && itemdarec.Valore==0) return;

            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.budgethotel itemdb = dbLocal.budgethotel.FirstOrDefault(x => x.Id==itemdarec.Id);
                if (itemdarec.Valore == 0)
                {
                    if (itemdb != null) dbLocal.budgethotel.Remove(itemdb);
                }
                else
                {
                    // A row that is not found, including every Id 0, is built from the model's
                    // properties and added.
                    if (itemdb == null)
                    {
                        itemdb = new Libreria.Model.budgethotel();
                        GestioneDB.CopiaProprieta(itemdarec, itemdb);
                        dbLocal.budgethotel.Add(itemdb);
                    }
                    // Set on both the found and the new row, so an existing row takes the new
                    // value.
                    itemdb.Valore = itemdarec.Valore;
                }
                GestioneDB.Salvadati(dbLocal);
            };
        }

        /// <summary>
        /// True when a closure of the property covers the day, both ends inclusive; each call opens
        /// its own context.
        /// </summary>
        bool GiornoChiuso(int idstruttura, DateTime giorno)
        {
            bool chiuso = false;
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.strutturericettivechiusure itemechiu = dbLocal.strutturericettivechiusure.FirstOrDefault(x => x.IdStrutturaRicettiva == idstruttura && x.DataInizio <= giorno && x.DataFine >= giorno);
                if (itemechiu != null) chiuso = true;
            };
            return chiuso;
        }



        /// <summary>
        /// Room-nights and guests of the period, both ends inclusive, leaving out the days on which
        /// the property is closed. Rooms are the resources of the accommodation department; a
        /// closed room is one held by a booking in state CC; the other bookings, except the
        /// cancelled ones (CA) and EA, occupy rooms and bring guests. An idstruttura of 0 means
        /// all properties.
        /// </summary>
        internal Model.DatiOccupazione CaricaOccupazione(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            // Passes the accommodation department found by the constructor and GiornoChiuso as the
            // closed-day test.
            return LibreriaHotel.Model.Occupazione.Carica<Model.DatiOccupazione>(idsoggiorno, idstruttura, datainizio, datafine, GiornoChiuso);
        }

        /// <summary>
        /// For each night of the period, both ends inclusive, counts the present guests of one
        /// property by arrangement. Bookings in states CA, CC and EA are left out, and idstruttura
        /// must match exactly, so 0 finds no booking with a property. The arrangement of a night is
        /// the charge of service type "A" with the latest start not after it.
        /// </summary>
        internal ObservableCollection<Model.ScorporoArrangiamenti> ScorporoArrangiamenti(int idstruttura, DateTime datainizio, DateTime datafine)
        {
            ObservableCollection<Model.ScorporoArrangiamenti> listadasalvare = new ObservableCollection<Model.ScorporoArrangiamenti>() { };
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                var listapre = dbLocal.prenotazionicomponenti.Where(TPComponenti => TPComponenti.prenotazionidettaglio.DataArrivo <= datafine &&
                             TPComponenti.prenotazionidettaglio.DataPartenza > datainizio && TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura &&
                             TPComponenti.swPresente != null
                && TPComponenti.prenotazionidettaglio.prenotazioni.Stato!="CA" && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC" && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA").
                    Select(TPComponenti => new   { Dettaglio=TPComponenti.prenotazionidettaglio, Componente=TPComponenti ,
                        Addebiti= TPComponenti.prenotazionidettaglio.prenotazioniaddebiti.Where(z=>z.articoli.htlTipoServizio=="A").OrderByDescending(z => z.DataInizio).ToList() });

              
                foreach (var itempren in listapre)
                {
                    DateTime datainiztmp = datainizio; //dal 28 agosto per 7 giorni sia 28 agosto il primo, il 29, 30 31 1 2 3 
                    // The nights are clipped to the stay. Example: period from 1 to 31 August,
                    // arrival on 28 August, departure on 4 September gives the nights from 28 to
                    // 31 August.
                    if (datainiztmp < itempren.Dettaglio.DataArrivo) datainiztmp = itempren.Dettaglio.DataArrivo;
                    DateTime datafintmp = datafine;
                    if (datafintmp >= itempren.Dettaglio.DataPartenza) datafintmp = itempren.Dettaglio.DataPartenza.AddDays(-1);

                    for (DateTime giorno = datainiztmp; giorno <= datafintmp; giorno = giorno.AddDays(1))
                    {
                            // Charges are in descending start order, so the first match is the
                            // latest one started by that night; nights before any charge starts
                            // are not counted.
                            var itema = itempren.Addebiti.FirstOrDefault(z => z.DataInizio <= giorno);
                            if (itema != null)
                            {
                                // One row per day and arrangement; each guest adds one to it, so a
                                // guest is counted once per night.
                                Model.ScorporoArrangiamenti itemdasalv = listadasalvare.FirstOrDefault(x => x.Data == giorno && x.IdArrangiamento == itema.IdServizio);
                                if (itemdasalv == null)
                                {
                                    itemdasalv = new Model.ScorporoArrangiamenti { Data = giorno, IdArrangiamento = itema.IdServizio };
                                    listadasalvare.Add(itemdasalv);
                                }
                                itemdasalv.NumeroOspiti ++;
                            }
                        }
                    }
                };
            return listadasalvare;
        }

        #region scorporoarr

        /// <summary>
        /// Adds to the given list one row per arrangement used in the month, with the guests'
        /// nights of the property's bookings. Below visibility level 9, bookings flagged swNR are
        /// left out. The parameter listareparti hides the field of the same name, so rows are
        /// looked up and added in the caller's list.
        /// </summary>
        public void CaricaPresenzeArrangiamento(int idstruttura, int anno, int mese, ObservableCollection<Model.StampaReparti> listareparti)
        {
            DateTime datainizio = new DateTime(anno, mese, 1);
            // The first and last day of the month, for example 1 to 28 February in a common year.
            DateTime datafine = datainizio.AddMonths(1).AddDays(-1);
            using (Libreria.DataContext.LibreriaDBContext dbLocal = new Libreria.DataContext.LibreriaDBContext())
            {
                var listapre = dbLocal.prenotazionicomponenti.Where(TPComponenti => TPComponenti.prenotazionidettaglio.DataArrivo <= datafine &&
                            TPComponenti.prenotazionidettaglio.DataPartenza > datainizio && TPComponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == idstruttura &&
                            TPComponenti.swPresente != null
               && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CA" && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "CC" && TPComponenti.prenotazionidettaglio.prenotazioni.Stato != "EA" &&
                  (InfoGlobali.LivelloVisibilita==9 ||( InfoGlobali.LivelloVisibilita != 9 && (TPComponenti.prenotazionidettaglio.prenotazioni.swNR == false || TPComponenti.prenotazionidettaglio.prenotazioni.swNR == null)))).
                   Select(TPComponenti => new {Progressivo= TPComponenti.prenotazionidettaglio.prenotazioni.Progressivo, DataArrivo=TPComponenti.prenotazionidettaglio.DataArrivo,
                       DataPartenza=TPComponenti.prenotazionidettaglio.DataPartenza,
                       Addebiti= TPComponenti.prenotazionidettaglio.prenotazioniaddebiti.Where(z=>z.articoli.htlTipoServizio=="A").OrderByDescending(z => z.DataInizio)
                       .Select(TAddebiti => new {Addebito=TAddebiti,IdArticolo=TAddebiti.articoli.Id,DescrizArticolo=TAddebiti.articoli.Descrizione}  ) });

                foreach (var itempren in listapre)
                {
                    // Each open-ended charge is closed on the day before the next later charge
                    // starts. The walk goes from the newest start back, and the latest charge ends
                    // on the night before departure. Example: departure on the 10th, charges
                    // starting on the 1st and the 5th, neither with an end date. The 5th charge
                    // gets the 9th as bridator end, and the 1st charge gets the 4th.
                    DateTime datafinemese = itempren.DataPartenza;
                    DateTime datafinetmp = datafinemese.AddDays(-1);
                    foreach (var itema in itempren.Addebiti.OrderByDescending(o => o.Addebito.DataInizio))
                    {
                        // Only charges without DataFine are filled in. A DataFine that is already
                        // set stays as it is, but it still moves the cut-off for older charges to
                        // the day before bridator own start.
                        if (itema.Addebito.DataFine == null) itema.Addebito.DataFine = datafinetmp;
                        datafinetmp = itema.Addebito.DataInizio.AddDays(-1);
                    }

                    // The DataFine filled above lives only in memory; this method saves nothing.
                    foreach (var itema in itempren.Addebiti)
                    {
                        for (DateTime giorno = itema.Addebito.DataInizio; giorno <= itema.Addebito.DataFine; giorno = giorno.AddDays(1))
                        {

                            // Only nights inside the month count, one presence per guest and
                            // night.
                            if (giorno >= datainizio && giorno <= datafine)
                            { 
                                // The row is matched by service id in the caller's list; the first
                                // match is found, and a new one is made when none exists.
                                RiassuntoMensile.Model.StampaReparti itemdasalv = listareparti.FirstOrDefault(z => z.IdServizio == itema.Addebito.IdServizio);
                                if (itemdasalv == null)
                                {
                                    itemdasalv = new Model.StampaReparti();
                                    itemdasalv.IdServizio = itema.IdArticolo;
                                    itemdasalv.Livello = 2;
                                    // The new row sits one level below the accommodation
                                    // department's row when that row is in the list, otherwise at
                                    // level 2; licence "862" pushes it one level deeper.
                                    var itemservizio = listareparti.FirstOrDefault(x => x.IdReparto == idsoggiorno);
                                    if (itemservizio != null) itemdasalv.Livello = itemservizio.Livello + 1;
                                    if (InfoGlobali.LicenzaUso == "862") itemdasalv.Livello += 1;
                                    // Indents by level: Livello 3 gives PadLeft(9), so six spaces
                                    // before " - ".
                                    string stringalivello = " - ".PadLeft(3 + (itemdasalv.Livello - 1) * 3);
                                    // The code comes from the services cached at construction;
                                    // First throws when the article is not in that cache.
                                    itemdasalv.DescrizioneReparto = stringalivello + listaservizi.First(x => x.Id == itema.IdArticolo).Codice + " " + itema.DescrizArticolo;
                                    listareparti.Add(itemdasalv);
                                }
                                itemdasalv.Presenze++;
                            }
                        }
                    }
                }

            };
            // Appends the count to every row with a service id, including rows the list held
            // before the call. Example: 42 presences give a description ending in " (42pax)"; a
            // second call would add another suffix.
            foreach(var itemrec in listareparti.Where(z=>z.IdServizio!=0))
                {
                    itemrec.DescrizioneReparto = itemrec.DescrizioneReparto + " (" + itemrec.Presenze + "pax)";
                }
        }
        #endregion
    }
}
