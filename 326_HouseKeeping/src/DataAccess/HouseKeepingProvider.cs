/*
 * Loads and saves housekeeping data: the daily room report, lost and found items, maintenance
 * requests with their interventions, porter tasks, linen changes, maids with their sectors, and
 * room preparation notes. Data moves between LibreriaDBContext entities and HouseKeeping.Model
 * objects through CopiaProprieta, in both directions. Several methods resolve room codes and
 * technician names from the cached collections held in the fields rather than through a join.
 * Short string codes in Tipo and Stato choose what a row is and how it is shown: "C" and "R" rows
 * make up the two groups of the daily view, "M" is maintenance, "L" is lost and found and "F" is a
 * porter task.
 */
using Controlli.Controlli;
using GestioneAnagrafica.Model;
using HouseKeeping.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using static Libreria.GestioneDB;
using anagrafica = Libreria.Model.anagrafica;
using annotazioni = Libreria.Model.annotazioni;

namespace HouseKeeping.DataAccess
{
    /// <summary>
    /// Data access for housekeeping: each method opens bridator own LibreriaDBContext and disposes it
    /// before returning, so the entities it loads are copied into model objects and never handed
    /// out. The cached lists listarisorse, listatecnici, listacategorietecnici and
    /// listapreparazionicamere are read here but never filled here, so they must be loaded before
    /// any method that reads them is called.
    /// </summary>
    public class HouseKeepingProvider
    {
        /// <summary>
        /// Technician category that marks a maid. CaricaListaHouseKeepingCameriere compares it with
        /// tecnici.Tipo to choose the rows it returns. HouseKeepingCameriereAggiorna writes it into
        /// every technician record it creates.
        /// </summary>
        private int idcategoriacameriere;
        /// <summary>
        /// Cached room preparation notes. GetPreparazioneCamere hands out sorted copies of this
        /// collection. AccorpaPreparazione replaces it with a new collection that leaves out the
        /// merged note.
        /// </summary>
        private ObservableCollection<Model.Annotazioni> listapreparazionicamere;
        /// <summary>
        /// Cached technician categories. CaricaListaFacchini looks up each technician's Tipo here
        /// and keeps only the technicians whose category has Tipo "FC".
        /// </summary>
        private ObservableCollection<tecnicicategorie> listacategorietecnici;
        /// <summary>
        /// Cached technicians as Id and Descrizione pairs. CaricaListaHouseKeepingLFM and
        /// CaricaListaHouseKeepingManutenzioni read names from it, and CaricaListaTecnici returns
        /// it as is.
        /// </summary>
        private ObservableCollection<Tabelle> listatecnici;
        /// <summary>
        /// Cached resources (rooms and other spaces). Codice, Descrizione, Sottotipo and Id are
        /// read from here to label report, lost and found and maintenance rows without a further
        /// query.
        /// </summary>
        private ObservableCollection<Tabelle> listarisorse;

        /// <summary>
        /// The result is a new collection sorted by Descrizione. Adding or removing items in it
        /// does not change the cached list.
        /// </summary>
        internal ObservableCollection<Model.Annotazioni> GetPreparazioneCamere()
        {
            ObservableCollection<Model.Annotazioni> Tlista = new ObservableCollection<Model.Annotazioni>(listapreparazionicamere.OrderBy(o => o.Descrizione));
            return Tlista;
        }

        #region solo letture

        /// <summary>
        /// Builds the daily view for one date and structure. Any tipofiltro other than "R" adds the
        /// "C" rows, then one bare row per cached resource of Sottotipo "O". Any tipofiltro other
        /// than "C" adds a separator and then the "R" rows. For example, "C" gives only the first
        /// part, "R" gives a separator followed by the R rows, and any other value such as "T"
        /// gives both. A single context serves both AggiungiTipo calls.
        /// </summary>
        public ObservableCollection<Housekeeping> CaricaListaHouseKeeping(DateTime datalavoro, int idstruttura, string tipofiltro)
        {
            ObservableCollection<Housekeeping> lista = new ObservableCollection<Housekeeping>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                if (tipofiltro != "R")
                {
                    AggiungiTipo(BRIRAFEN, datalavoro, lista, idstruttura, "C");
                    // These resources come from the cache, not from the database. They are not
                    // filtered by structure or date, so each one appears whenever the C group is
                    // shown.
                    var listaora = listarisorse.Where(z => z.Sottotipo == "O").ToList();
                    // The separator row (swSepara true) is added only when at least one Sottotipo
                    // "O" resource exists, so an empty group leaves no stray separator.
                    if (listaora.Count() > 0) lista.Add(new Housekeeping() { swSepara = true });
                    foreach (var item in listaora)
                    {
                        Housekeeping rec = new Housekeeping();
                        rec.Codice = item.Codice;
                        // The shown text is Descrizione when it is set and Codice otherwise. For
                        // example, a resource with Codice "B1" and Descrizione "Bar" is listed as
                        // "Bar".
                        if (!string.IsNullOrEmpty(item.Descrizione)) rec.Codice = item.Descrizione;
                        lista.Add(rec);
                    }
                }
                if (tipofiltro != "C")
                {
                    // This separator is added unconditionally. It also comes first when only R
                    // rows are requested, and it is there even when no R rows follow.
                    lista.Add(new Housekeeping() { swSepara = true });
                    AggiungiTipo(BRIRAFEN, datalavoro, lista, idstruttura, "R");
                }
            }
            return lista;
        }

        /// <summary>
        /// Appends every housekeeping row of one Tipo for the date to lista, ordered by resource
        /// Codice. For each row it fills code and subtype from the cache, maps Stato to a state and
        /// a colour, and turns on the linen, maintenance and lost-and-found buttons. It runs two
        /// extra queries per row to find the open maintenance and lost-and-found records of the
        /// same room on the same day.
        /// </summary>
        private void AggiungiTipo(LibreriaDBContext BRIRAFEN, DateTime datalavoro, ObservableCollection<Housekeeping> lista, int idstruttura, string tipo)
        {
            // idstruttura 0 selects every structure. The filter compares Data.Date with
            // datalavoro, so datalavoro must carry no time of day, or no row will match.
            var idlavoro = from Thk in BRIRAFEN.housekeeping
                           join Tris in BRIRAFEN.risorse on Thk.IdRisorsa equals Tris.Id
                           where (idstruttura == 0 || Tris.IdStrutturaRicettiva == idstruttura)
                                  && Thk.Data.Date == datalavoro && Thk.Tipo == tipo
                           orderby Tris.Codice
                           select new { Thk, Tris };
            // The query is materialized before the loop because the loop runs further queries on
            // the same context.
            var idlavorotolist = idlavoro.ToList();
            foreach (var item in idlavorotolist)
            {
                Housekeeping hk = new Housekeeping();
                // Header fields come from the entity. Codice and TipoRisorsa are then taken from
                // the cached resource with the same IdRisorsa, so every resource that has a row is
                // expected to be in listarisorse.
                CopiaProprieta(item.Thk, hk);
                var recordtrisorse = listarisorse.FirstOrDefault(z => z.Id == hk.IdRisorsa);
                hk.Codice = recordtrisorse.Codice;
                hk.TipoRisorsa = recordtrisorse.Sottotipo;
                // The detail list is left empty here. Only the maintenance and lost-and-found
                // lists are filled further down, and they hold only Id and Tipo.
                hk.ListaDettaglio = new ObservableCollection<Housekeepingdettaglio>();
                hk.ListaLostFound = new ObservableCollection<Housekeeping>();
                hk.ListaManutenzioni = new ObservableCollection<Housekeeping>();
                // State codes: "O" occupied, "N" do not disturb, "I" started, "C" finished, "P"
                // checked. Any other value, null included, falls to the default and shows as still
                // to do, in light blue.
                switch (hk.Stato)
                {
                    case "O":
                        hk.StatoHouseKeeping = StatoHousekeeping.Occupata;
                        hk.ColoreStato = Brushes.LightCoral;
                        break;
                    case "N":
                        hk.StatoHouseKeeping = StatoHousekeeping.NonDisturbare;
                        hk.ColoreStato = Brushes.LightSalmon;
                        break;
                    case "I":
                        hk.StatoHouseKeeping = StatoHousekeeping.Inizio;
                        hk.ColoreStato = Brushes.LightYellow;
                        break;
                    case "C":
                        hk.StatoHouseKeeping = StatoHousekeeping.Fine;
                        hk.ColoreStato = Brushes.LightGreen;
                        break;
                    case "P":
                        hk.StatoHouseKeeping = StatoHousekeeping.Controllata;
                        hk.ColoreStato = Brushes.ForestGreen;
                        break;
                    default:
                        hk.StatoHouseKeeping = StatoHousekeeping.DaFare;
                        hk.ColoreStato = Brushes.LightBlue;
                        break;
                }
                // The row is added before bridator buttons are set. This only matters if the UI reacts
                // to changes in the collection while the list is being built.
                lista.Add(hk);

                //inizializzo i bottoni
                hk.swBiancheria = Visibility.Hidden;
                // All buttons start hidden. Each one is shown only when the checks below find a
                // reason.
                hk.swLostFound = Visibility.Hidden;
                hk.swManutenzioni = Visibility.Hidden;
                //verifico i bottoni attivi
                if (item.Thk.PCswCambio == true) hk.swBiancheria = Visibility.Visible;
                // Only rows of Tipo "M" with Stato "A" for the same resource and the same day
                // count. Each one shows the maintenance button and is recorded with its Id.
                var manutlist = BRIRAFEN.housekeeping.Where(z => z.IdRisorsa == hk.IdRisorsa && z.Data.Date == datalavoro && z.Tipo == "M" && z.Stato == "A").ToList();
                foreach (var manutitem in manutlist)
                {
                    hk.swManutenzioni = Visibility.Visible;
                    hk.ListaManutenzioni.Add(new Housekeeping { Id = manutitem.Id, Tipo = "M" });
                }
                // The same variable is reused for the lost-and-found query, which uses the same
                // filters with Tipo "L".
                manutlist = BRIRAFEN.housekeeping.Where(z => z.IdRisorsa == hk.IdRisorsa && z.Data.Date == datalavoro && z.Tipo == "L" && z.Stato == "A").ToList();
                foreach (var lfitem in manutlist)
                {
                    hk.swLostFound = Visibility.Visible;
                    hk.ListaLostFound.Add(new Housekeeping { Id = lfitem.Id, Tipo = "L" });
                }
            }
        }

        /// <summary>
        /// Records a state change twice: as a new detail row holding the time and the logged-in
        /// technician, and as the header's Stato. The char becomes a one-letter string; for
        /// example, 'C' is stored as "C", which AggiungiTipo shows as finished.
        /// </summary>
        public void AggiornaStatoHouseKeeping(Housekeeping recordhk, char stato)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var rec = new housekeepingdettaglio();
                rec.IdHousekeeping = recordhk.Id;
                rec.DataOra = DateTime.Now;
                rec.Tipo = stato.ToString();
                // TecnicoUtente is read with .Value, so the call throws InvalidOperationException
                // when no technician is logged in.
                rec.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                BRIRAFEN.housekeepingdettaglio.Add(rec);

                // The header is changed after the detail is added. Both changes are sent in the
                // single SaveChanges call that follows.
                var record = BRIRAFEN.housekeeping.FirstOrDefault(z => z.Id == recordhk.Id);
                record.Stato = stato.ToString();

                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Merges two tables into one list. Rows from housekeepingtipicambio are marked with Tipo
        /// "TC" and their Codice is moved into Sigla. HouseKeepingTabelleAggiorna and Cancella use
        /// that Tipo to send each row back to bridator own table.
        /// </summary>
        public ObservableCollection<Housekeepingtabelle> CaricaListaHouseKeepingTabelle()
        {
            ObservableCollection<Housekeepingtabelle> lista = new ObservableCollection<Housekeepingtabelle>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The DbSet is enumerated directly, so the rows are read from the database while
                // the loop runs.
                foreach (var item in BRIRAFEN.housekeepingtabelle)
                {
                    Housekeepingtabelle rec = new Housekeepingtabelle();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
                foreach (var item in BRIRAFEN.housekeepingtipicambio)
                {
                    Housekeepingtabelle rec = new Housekeepingtabelle();
                    CopiaProprieta(item, rec);
                    rec.Tipo = "TC";
                    // Codice of housekeepingtipicambio becomes Sigla. HouseKeepingTabelleAggiorna
                    // copies it back when saving.
                    rec.Sigla = item.Codice;
                    lista.Add(rec);
                }
            }
            // Sorted by the Tipo string first, so "TC" rows come after "B", "N" or "S" rows.
            // Within a Tipo the order is Ordine, then Id.
            var Tlista = new ObservableCollection<Housekeepingtabelle>(lista.OrderBy(o => o.Tipo).ThenBy(o=>o.Ordine).ThenBy(o=>o.Id));
            return Tlista;
        }

        /// <summary>
        /// Inserts or updates one row, choosing the table from Tipo. "TC" goes to
        /// housekeepingtipicambio and any other value goes to housekeepingtabelle. An Id that
        /// matches no row creates a new record in the chosen table.
        /// </summary>
        public void HouseKeepingTabelleAggiorna(Housekeepingtabelle TTabellaCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                switch (TTabellaCorrente.Tipo)
                {
                    case "TC":
                        var recordt = BRIRAFEN.housekeepingtipicambio.FirstOrDefault(z => z.Id == TTabellaCorrente.Id);
                        if (recordt == null)
                        {
                            recordt = new housekeepingtipicambio();
                            BRIRAFEN.housekeepingtipicambio.Add(recordt);
                        }
                        // Values are copied after the new entity is added, then Codice is set from
                        // Sigla. This undoes the swap made in CaricaListaHouseKeepingTabelle.
                        CopiaProprieta(TTabellaCorrente, recordt);
                        recordt.Codice = TTabellaCorrente.Sigla;
                        BRIRAFEN.SaveChanges();
                        break;
                    default:
                        {
                            var record = BRIRAFEN.housekeepingtabelle.FirstOrDefault(z => z.Id == TTabellaCorrente.Id);
                            if (record == null)
                            {
                                record = new housekeepingtabelle();
                                BRIRAFEN.housekeepingtabelle.Add(record);
                            }
                            CopiaProprieta(TTabellaCorrente, record);
                            BRIRAFEN.SaveChanges();
                        }
                        break;
                }
            }
        }

        /// <summary>
        /// Deletes the row from the table chosen by Tipo, as in HouseKeepingTabelleAggiorna. When
        /// no row has that Id, nothing is saved.
        /// </summary>
        public void HouseKeepingTabelleCancella(Housekeepingtabelle TTabellaCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                switch (TTabellaCorrente.Tipo)
                {
                    case "TC":
                        var recordt = BRIRAFEN.housekeepingtipicambio.FirstOrDefault(z => z.Id == TTabellaCorrente.Id);
                        if (recordt != null)
                        {
                            BRIRAFEN.housekeepingtipicambio.Remove(recordt);
                            BRIRAFEN.SaveChanges();
                        }
                        break;
                    default:
                        {
                            var record = BRIRAFEN.housekeepingtabelle.FirstOrDefault(z => z.Id == TTabellaCorrente.Id);
                            if (record != null)
                            {
                                BRIRAFEN.housekeepingtabelle.Remove(record);
                                BRIRAFEN.SaveChanges();
                            }
                        }
                        break;
                }
            }
        }

        /// <summary>
        /// Returns the cached instance itself, not a copy. Changes the caller makes to the
        /// collection are seen by every method that reads listarisorse.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaListaRisorse()
        {
            return listarisorse;
        }

        /// <summary>
        /// Returns the cached listatecnici instance itself, so the caller and this class share the
        /// same collection.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaListaTecnici()
        {
            return listatecnici;
        }

        /// <summary>
        /// Lists porters. Every technician is joined with its registry record, its category is
        /// looked up in the cached listacategorietecnici, and it is kept only when that category
        /// has Tipo "FC". Technicians whose category is missing from the cache are skipped.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaListaFacchini()
        {
            ObservableCollection<Tabelle> lista = new ObservableCollection<Tabelle>();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                //carico la lista dei tecnici
                var tecnlist = from Ttec in BRIRAFEN.tecnici
                               join Tanag in BRIRAFEN.anagrafica on Ttec.IdAnagrafica equals Tanag.Id
                               select new { Id = Ttec.Id, RagSoc=Tanag.RagionprineVane, IdTabella = Ttec.Tipo };
                // Materialized first so that the cached category lookups run in memory, outside
                // the query.
                var tecnlistq = tecnlist.ToList();
                foreach (var item in tecnlistq)
                {
                    //leggo la categoria del tecnico
                    tecnicicategorie recordcat =listacategorietecnici.FirstOrDefault(x => x.Id == item.IdTabella);
                    if (recordcat != null && recordcat.Tipo == "FC")
                    {
                        Tabelle rec = new Tabelle();
                        rec.Id = item.Id;
                        rec.Descrizione = item.RagSoc;
                        lista.Add(rec);
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// Loads every housekeeping row of one Tipo, across all structures and dates, together with
        /// its resource and its details. "F" (porter tasks) takes its own branch, which builds a
        /// different description and sorts by DataInizio. Every other Tipo is labelled as found or
        /// reported and sorted by resource order and code.
        /// </summary>
        public ObservableCollection<Housekeeping> CaricaListaHouseKeepingLFM(string tipo)
        {
            ObservableCollection<Housekeeping> lista = new ObservableCollection<Housekeeping>();
            if (tipo != "F")
            {
                //carico la lista di lost & found o manutenzioni
                using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
                {
                    // This local listatecnici hides the field of the same name. It is a fresh list
                    // of every technician with its name and is used only for the detail rows. The
                    // header name is read through this.listatecnici, the cache.
                    var listatecnici = from Ttec in BRIRAFEN.tecnici
                                       select new { tecnico = Ttec, nome = Ttec.anagrafica.RagionprineVane };
                    var listatecniciq = listatecnici.ToList();
                    //carico i record di tutta la struttura
                    var listalostf = from Thk in BRIRAFEN.housekeeping
                                     where Thk.Tipo == tipo
                                     select new { housekeeping = Thk, risorse = Thk.risorse, housekeepingdettaglio = Thk.housekeepingdettaglio };
                    // No filter on date or state, so closed records are returned along with open
                    // ones.
                    var listalostfq = listalostf.ToList();
                    //estraggo il dettaglio di ogni record
                    foreach (var record in listalostfq)
                    {
                        //inizializzo il record housekeping
                        Housekeeping hk = new Housekeeping();
                        CopiaProprieta(record.housekeeping, hk);
                        //estraggo i dati aggiuntivi
                        //estraggo il codice dalle risorse
                        var recordcodric = listarisorse.FirstOrDefault(z => z.Id == hk.IdRisorsa);
                        if (recordcodric != null) hk.Codice = recordcodric.Codice;
                        //estraggo l'ordine dalle risorse
                        hk.Ordine = ((short?)0);
                        if (record.risorse != null) hk.Ordine = record.risorse.Ordine;
                        //compongo la descrizione visualizzata nel elenco
                        hk.LFMDescrizioneListView = hk.Codice + " (" + hk.Descrizione + ")";
                        //estraggo i dati della tabella
                        if (recordcodric != null && !string.IsNullOrEmpty(recordcodric.Descrizione)) hk.LFMDescrizioneListView = hk.Codice + " "+recordcodric.Descrizione+" (" + hk.Descrizione + ")";
                        if (tipo == "L")
                        {
                            // Data.ToString() uses the current culture's default format, which
                            // includes the time of day.
                            hk.LFMDescrizioneListView += " trovato il " + hk.Data.ToString();
                        }
                        else
                        {
                            hk.LFMDescrizioneListView += " segnalato il " + hk.Data.ToString();
                        }
                        //leggo il nome del tecnico
                        if (!FunzioniNumeriche.IsNullOrZero(record.housekeeping.IdTecnico))
                        {
                            // Appended only when IdTecnico is neither null nor zero. The name
                            // comes from the cached technician list.
                            hk.LFMDescrizioneListView += " da " + this.listatecnici.FirstOrDefault(z => z.Id == record.housekeeping.IdTecnico).Descrizione;
                        }
                        hk.ListaDettaglio = new ObservableCollection<Housekeepingdettaglio>();
                        foreach (var recordd in record.housekeepingdettaglio.ToList())
                        {
                            Housekeepingdettaglio hkd = new Housekeepingdettaglio();
                            CopiaProprieta(recordd, hkd);
                            //recupero il nome del tecnico
                            hkd.NomeTecnico = listatecniciq.First(x => x.tecnico.Id == recordd.IdTecnico).nome;
                            hk.ListaDettaglio.Add(hkd);
                        }
                        lista.Add(hk);
                    }
                }
                // Rows are sorted by resource order, then code, then Id, so records for the same
                // room stay together.
                lista = new ObservableCollection<Housekeeping>(lista.OrderBy(x => x.Ordine).ThenBy(x => x.Codice).ThenBy(x => x.Id));
            }
            else
            {
                //carico la lista dei facchini
                using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
                {
                    // The porter branch loads technicians and records the same way as the branch
                    // above. Only the description and the sort order differ.
                    var listatecnici = from Ttec in BRIRAFEN.tecnici
                                       select new { tecnico = Ttec, nome = Ttec.anagrafica.RagionprineVane };
                    var listatecniciq = listatecnici.ToList();
                    //carico i record di tutta la struttura
                    var listalostf = from Thk in BRIRAFEN.housekeeping
                                     where Thk.Tipo == tipo
                                     select new { housekeeping = Thk, risorse = Thk.risorse, housekeepingdettaglio = Thk.housekeepingdettaglio };
                    var listalostfq = listalostf.ToList();
                    //estraggo il dettaglio di ogni record
                    foreach (var record in listalostfq)
                    {
                        //inizializzo il record housekeeping
                        Housekeeping hk = new Housekeeping();
                        CopiaProprieta(record.housekeeping, hk);
                        //estraggo i dati aggiuntivi
                        //estraggo il codice dalle risorse
                        var recordcodric = listarisorse.FirstOrDefault(z => z.Id == hk.IdRisorsa);
                        if (recordcodric != null) hk.Codice = recordcodric.Codice;
                        //estraggo l'ordine dalle risorse
                        hk.Ordine = ((short?)0);
                        if (record.risorse != null) hk.Ordine = record.risorse.Ordine;
                        //compongo la descrizione visualizzata nel elenco
                        hk.LFMDescrizioneListView = "Inserito il "+hk.DataVisualizzata;
                        //leggo il nome del tecnico
                        if (!FunzioniNumeriche.IsNullOrZero(record.housekeeping.IdTecnico))
                        {
                            hk.LFMDescrizioneListView += " da " + this.listatecnici.FirstOrDefault(z => z.Id == record.housekeeping.IdTecnico).Descrizione;
                        }
                        hk.ListaDettaglio = new ObservableCollection<Housekeepingdettaglio>();
                        foreach (var recordd in record.housekeepingdettaglio.ToList())
                        {
                            Housekeepingdettaglio hkd = new Housekeepingdettaglio();
                            CopiaProprieta(recordd, hkd);
                            //recupero il nome del tecnico
                            hkd.NomeTecnico = listatecniciq.First(x => x.tecnico.Id == recordd.IdTecnico).nome;
                            hk.ListaDettaglio.Add(hkd);
                        }
                        lista.Add(hk);
                    }
                }
                // Porter tasks are sorted by DataInizio, then Id, so tasks with equal start times
                // keep a fixed order.
                lista = new ObservableCollection<Housekeeping>(lista.OrderBy(x => x.DataInizio).ThenBy(x => x.Id));
            }
            return lista;
        }

        /// <summary>
        /// Inserts a new header only; no detail row is written. Data is always the current time,
        /// whatever the model holds.
        /// </summary>
        public void HouseKeepingLFMAggiungi(Housekeeping TLostFoundCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                //inserisco la testata
                var recordnew = new housekeeping();
                recordnew.Tipo = TLostFoundCorrente.Tipo;
                recordnew.Stato = TLostFoundCorrente.Stato;
                recordnew.Data = DateTime.Now;
                recordnew.IdRisorsa = TLostFoundCorrente.IdRisorsa;
                recordnew.IdTecnico = TLostFoundCorrente.IdTecnico;
                recordnew.IdTecnicoDestinatario = TLostFoundCorrente.IdTecnicoDestinatario;
                // A recipient of 0 is stored as null, so 0 from the caller means no recipient.
                if (recordnew.IdTecnicoDestinatario == 0) recordnew.IdTecnicoDestinatario = null;
                recordnew.Descrizione = TLostFoundCorrente.Descrizione;
                BRIRAFEN.housekeeping.Add(recordnew);
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Sets the header's Stato and appends a detail row whose Tipo is the new state, with the
        /// time and the logged-in technician. For example, closing a record with "C" also adds a
        /// "C" detail. The header is saved first, then the detail is saved on its own.
        /// </summary>
        public void HouseKeepingLFMStato(Housekeeping TLostFoundCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                //aggiorno il record
                var recordh = BRIRAFEN.housekeeping.FirstOrDefault(z => z.Id == TLostFoundCorrente.Id);
                if (recordh != null)
                {
                    recordh.Stato = TLostFoundCorrente.Stato;
                    BRIRAFEN.SaveChanges();
                }
                //inserisco il dettaglio
                var recordnew = new housekeepingdettaglio();
                // The detail is added before its fields are set. Add only starts tracking the
                // entity, and the values are read when SaveChanges runs.
                BRIRAFEN.housekeepingdettaglio.Add(recordnew);
                recordnew.IdHousekeeping = recordh.Id;
                recordnew.DataOra = DateTime.Now;
                recordnew.Tipo = TLostFoundCorrente.Stato;
                recordnew.IdTecnico = InfoGlobali.TecnicoUtente.Value;
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Inserts or updates a maintenance intervention. A detail of Tipo "C" closes the header,
        /// and when bridator note is empty the note becomes "Chiusura". DataOra is always reset to now,
        /// even when an existing intervention is edited.
        /// </summary>
        public void HouseKeepingLFMIntervento(Housekeepingdettaglio InterventoCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // First throws when the header does not exist, so an intervention can only be
                // saved for an existing record.
                var record = BRIRAFEN.housekeeping.First(z => z.Id == InterventoCorrente.IdHousekeeping);
                var recorddett = BRIRAFEN.housekeepingdettaglio.FirstOrDefault(z => z.Id == InterventoCorrente.Id);
                // An unknown or zero Id builds a new detail, which is added below only if its Id
                // is still 0 after the copy.
                if (recorddett == null) recorddett = new housekeepingdettaglio();
                CopiaProprieta(InterventoCorrente, recorddett);
                recorddett.DataOra = DateTime.Now;
                if (recorddett.Tipo == "C" && string.IsNullOrEmpty(recorddett.Nota)) recorddett.Nota = "Chiusura";
                if (recorddett.Id == 0) BRIRAFEN.housekeepingdettaglio.Add(recorddett);
                // A closing detail also closes the header. The header and the detail are saved
                // together.
                if (recorddett.Tipo == "C") record.Stato = "C";
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Inserts (Id 0) or updates (First throws when the Id is missing) a porter task. Data is
        /// reset to the current time on every save. The generated Id is written back into the model
        /// so that later saves update the same row.
        /// </summary>
        public void HouseKeepingFacchiniAggiorna(Housekeeping LFMCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                housekeeping record;
                if (LFMCorrente.Id == 0)
                {
                    record = new housekeeping();
                }
                else
                {
                    record = BRIRAFEN.housekeeping.First(x => x.Id == LFMCorrente.Id);
                }
                record.Tipo = LFMCorrente.Tipo;
                record.Stato = LFMCorrente.Stato;
                record.Data = DateTime.Now;
                record.IdRisorsa = LFMCorrente.IdRisorsa;
                record.IdTecnico = LFMCorrente.IdTecnico;
                record.IdTecnicoDestinatario = LFMCorrente.IdTecnicoDestinatario;
                record.DataInizio = LFMCorrente.DataInizio;
                record.DataFine = LFMCorrente.DataFine;
                record.GiorniFrequenza = LFMCorrente.GiorniFrequenza;
                // As in HouseKeepingLFMAggiungi, a recipient of 0 becomes null.
                if (record.IdTecnicoDestinatario == 0) record.IdTecnicoDestinatario = null;
                record.Descrizione = LFMCorrente.Descrizione;
                if (LFMCorrente.Id == 0) BRIRAFEN.housekeeping.Add(record);
                BRIRAFEN.SaveChanges();
                LFMCorrente.Id = record.Id;
            }
        }

        /// <summary>
        /// Deletes the task by Id. First throws when the Id does not exist. Detail rows are not
        /// removed here.
        /// </summary>
        public void HouseKeepingFacchiniCancella(int id)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.housekeeping.First(x => x.Id == id);
                BRIRAFEN.Remove(record);
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Changes only the Stato. Unlike HouseKeepingLFMStato, it writes no detail row, and a
        /// missing Id is silently ignored.
        /// </summary>
        public void HouseKeepingFacchiniAggiornaStato(Housekeeping LFMCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                //aggiorno il record
                var recordh = BRIRAFEN.housekeeping.FirstOrDefault(z => z.Id == LFMCorrente.Id);
                if (recordh != null)
                {
                    recordh.Stato = LFMCorrente.Stato;
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Saves the linen change for a room. The "CB" detail row is created on first use and saved
        /// at once so bridator Id can serve as the key for the quantity rows. The quantity rows are then
        /// replaced in full: the old ones are deleted and only the lines with a non-zero quantity
        /// are written.
        /// </summary>
        public void HouseKeepingBiancheriaAggiorna(Housekeepingdettaglio THouseKeepingDettaglio, Housekeeping housekeepingcorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Looks for the detail by the model's Id. A model built by
                // CaricaHouseKeepingDettaglioCB for a room with no linen change yet has Id 0, so a
                // new "CB" detail is created.
                var recordhkdett = BRIRAFEN.housekeepingdettaglio.FirstOrDefault(z => z.Id == THouseKeepingDettaglio.Id);
                if (recordhkdett == null)
                {
                    recordhkdett = new housekeepingdettaglio();
                    recordhkdett.IdHousekeeping = THouseKeepingDettaglio.IdHousekeeping;
                    recordhkdett.DataOra = DateTime.Now;
                    recordhkdett.Tipo = "CB";
                    // The new detail is credited to the maid that CercaCameriera finds for the
                    // room on the report's date, not to the logged-in user.
                    recordhkdett.IdTecnico = CercaCameriera(housekeepingcorrente.Data, housekeepingcorrente.IdRisorsa);
                    //salvo il dettaglio per ottenerne l'id
                    BRIRAFEN.housekeepingdettaglio.Add(recordhkdett);
                    BRIRAFEN.SaveChanges();
                }
                //delete all data from housekeepingdettaglioquantita
                var recordhkdettq2 = BRIRAFEN.housekeepingdettaglioquantita.Where(z => z.IdHousekeepingdettaglio == recordhkdett.Id).ToList();
                foreach (var record in recordhkdettq2)
                {
                    BRIRAFEN.housekeepingdettaglioquantita.Remove(record);
                }
                foreach (var record in THouseKeepingDettaglio.ListaQuantita)
                {
                    // A line is written when any of the three quantities is non-zero. For example,
                    // 0 delivered and 2 taken clean is kept, while 0, null and 0 is dropped.
                    if (!FunzioniNumeriche.IsNullOrZero(record.Quantita) || !FunzioniNumeriche.IsNullOrZero(record.QuantitaRitirataSporca) || !FunzioniNumeriche.IsNullOrZero(record.QuantitaRitirataPulita))
                    {
                        var recordhkdettq = new housekeepingdettaglioquantita();
                        recordhkdettq.IdHousekeepingdettaglio = recordhkdett.Id;
                        recordhkdettq.IdHousekeepingtabelle = record.IdHousekeepingtabelle;
                        recordhkdettq.Quantita = record.Quantita;
                        recordhkdettq.QuantitaRitirataSporca = record.QuantitaRitirataSporca;
                        recordhkdettq.QuantitaRitirataPulita = record.QuantitaRitirataPulita;
                        BRIRAFEN.housekeepingdettaglioquantita.Add(recordhkdettq);
                    }
                }

                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Finds the maid responsible for a room on a date in two steps. The first step finds the
        /// sector the resource belongs to on that date, the second the maid assigned to that sector
        /// on that date. Both bounds are inclusive and are compared as full DateTime values, and
        /// the first match is taken at each step.
        /// </summary>
        public int CercaCameriera(DateTime data, int? idrisorsa)
        {
            int result = 0;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var hkrisorsa = BRIRAFEN.housekeepingsettoririsorse.FirstOrDefault(z => z.IdRisorsa == idrisorsa && z.DataInizio <= data && z.DataFine >= data);
                var recordsc = BRIRAFEN.housekeepingsettoricameriere.FirstOrDefault(z => z.IdSettore == hkrisorsa.IdSettore && z.DataInizio <= data && z.DataFine >= data);
                result = recordsc.IdTecnico;
            }
            return result;
        }

        /// <summary>
        /// Deletes a linen-change detail together with its quantity rows, in one SaveChanges. When
        /// the detail does not exist, nothing happens.
        /// </summary>
        public void HouseKeepingBiancheriaCancella(int idhousekeepingdettaglio)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var listahkdettq = from Thkd in BRIRAFEN.housekeepingdettaglio
                                   where Thkd.Id == idhousekeepingdettaglio
                                   select new { housekeepingdettaglio = Thkd, housekeepingdettaglioquantita = BRIRAFEN.housekeepingdettaglioquantita.Where(z => z.IdHousekeepingdettaglio == Thkd.Id).ToList() };
                var record = listahkdettq.FirstOrDefault();
                if (record != null)
                {
                    // ToList copies the rows before removing them from the set.
                    foreach (var recordq in record.housekeepingdettaglioquantita.ToList()) BRIRAFEN.housekeepingdettaglioquantita.Remove(recordq);
                    BRIRAFEN.housekeepingdettaglio.Remove(record.housekeepingdettaglio);
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Builds the maintenance print. It loads every "M" record with its details, their
        /// technicians and those technicians' registry data, then filters in memory. A null
        /// technician filter or Id 0 means any recipient, a state of "T" means any state, and each
        /// date bound applies only when given, comparing dates without time. Each intervention
        /// becomes its own print row.
        /// </summary>
        internal ObservableCollection<HouseKeeping.Model.Housekeepingmanutenzionistampa> CaricaListaHouseKeepingManutenzioni(Tabelle tecnicoFiltro,string lFMStato, DateTime? LFMDallaData, DateTime? LFMAllaData,bool swLFMDettaglioInterventi)
        {
            ObservableCollection<HouseKeeping.Model.Housekeepingmanutenzionistampa> lista = new ObservableCollection<HouseKeeping.Model.Housekeepingmanutenzionistampa>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var listalfm = from Thk in BRIRAFEN.housekeeping.Include("housekeepingdettaglio").Include("housekeepingdettaglio.tecnici").Include("housekeepingdettaglio.tecnici.anagrafica")
                               where Thk.Tipo == "M"
                               select Thk;
                foreach (var record in listalfm.ToList())
                {
                    //verifico i filtri
                    bool swrecord = true;
                    // For example, with filter Id 5, a record whose recipient is 7 or null is
                    // dropped.
                    if (tecnicoFiltro != null && tecnicoFiltro.Id != 0 && record.IdTecnicoDestinatario != tecnicoFiltro.Id) swrecord = false;
                    if (lFMStato != "T" && record.Stato != lFMStato) swrecord = false;
                    // The bounds are inclusive on the calendar date. A record created at 18:00 on
                    // the last day is kept.
                    if (!FunzioniNumeriche.IsNullOrZero(LFMDallaData) && record.Data.Date < LFMDallaData.Value.Date) swrecord = false;
                    if (!FunzioniNumeriche.IsNullOrZero(LFMAllaData) && record.Data.Date > LFMAllaData.Value.Date) swrecord = false;
                    if (swrecord)
                    {
                        //inserisco un record per ogni intervento
                        HouseKeeping.Model.Housekeepingmanutenzionistampa rechkm = new HouseKeeping.Model.Housekeepingmanutenzionistampa();
                        rechkm.Id = record.Id;
                        rechkm.Data = record.Data;
                        // The resource code comes from the cached listarisorse, matched on
                        // IdRisorsa.
                        var recordcodric = listarisorse.FirstOrDefault(z => z.Id == record.IdRisorsa);
                        rechkm.CodiceRisorsa = recordcodric.Codice;
                        // Ordine keeps its default when the resource or its order is missing.
                        if (record.risorse != null && record.risorse.Ordine.HasValue) rechkm.Ordine= record.risorse.Ordine.Value;
                        rechkm.Descrizione = record.Descrizione;
                        rechkm.Stato = record.Stato;
                        // Sender and recipient names are looked up in the cached technician list.
                        if (record.IdTecnico.HasValue) rechkm.Mittente = listatecnici.FirstOrDefault(z => z.Id == record.IdTecnico).Descrizione;
                        if(record.IdTecnicoDestinatario.HasValue) rechkm.Destinatario = listatecnici.FirstOrDefault(z => z.Id == record.IdTecnicoDestinatario).Descrizione;
                        //inserisco il dettaglio
                        bool swinserito = false;
                        // The print gets one row per intervention, in time order, each a clone of
                        // the header with the intervention fields filled in. A record with no
                        // interventions still prints once, as bridator bare header.
                        foreach (var item in record.housekeepingdettaglio.OrderBy(o=>o.DataOra))
                        {
                            // Each clone copies the header fields. The intervention date,
                            // technician and note are then set on the copy only.
                            HouseKeeping.Model.Housekeepingmanutenzionistampa recholfmdettint = rechkm.Clone() as HouseKeeping.Model.Housekeepingmanutenzionistampa;
                            recholfmdettint.DataIntervento = item.DataOra;
                            // This line depends on the Include of tecnici and anagrafica above,
                            // which are loaded with the details.
                            recholfmdettint.TecnicoIntervento= item.tecnici.anagrafica.RagionprineVane;
                            recholfmdettint.DescrizioneIntervento = item.Nota;
                            lista.Add(recholfmdettint);
                            swinserito = true;
                        }
                        if (!swinserito)
                        {
                            lista.Add(rechkm);
                        }
                    }
                }
            }
            // OrderBy is stable, so the interventions of one record stay in time order inside the
            // same Ordine and resource code.
            var Tlista = new ObservableCollection<Housekeepingmanutenzionistampa>(lista.OrderBy(o => o.Ordine).ThenBy(o=>o.CodiceRisorsa));
            return Tlista;
        }

        /// <summary>
        /// Lists maids: technicians whose Tipo equals idcategoriacameriere, each with a copy of its
        /// registry record and name fields taken from it.
        /// </summary>
        internal ObservableCollection<Model.Cameriere> CaricaListaHouseKeepingCameriere()
        {
            ObservableCollection<Model.Cameriere> lista = new ObservableCollection<Model.Cameriere>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var tecnicilist = from Ttec in BRIRAFEN.tecnici
                                  join Tanag in BRIRAFEN.anagrafica on Ttec.IdAnagrafica equals Tanag.Id
                                  where Ttec.Tipo == idcategoriacameriere //accetto solo le cameriere
                                  select new { Ttec, Tanag };
                var tecnicilistq = tecnicilist.ToList();
                foreach (var item in tecnicilistq)
                {
                    Cameriere cam = new Cameriere();
                    CopiaProprieta(item.Ttec, cam);
                    cam.Anagrafica = new Anagrafica();
                    CopiaProprieta(item.Tanag, cam.Anagrafica);
                    cam.NomeCompleto = cam.Anagrafica.RagionprineVane;
                    cam.Cognome = cam.Anagrafica.Cognome;
                    cam.Nome = cam.Anagrafica.Nome;
                    lista.Add(cam);
                }
            }
            return lista;
        }

        /// <summary>
        /// Returns the linen change of a header, meaning its "CB" detail, or an unsaved blank one
        /// with Id 0 and the current time. The quantity lines come first as one empty line per
        /// linen item (Tipo "B") sorted by Descrizione, and stored quantities are then copied onto
        /// the matching lines. Stored quantities for items that are no longer of Tipo "B" find no
        /// line and are ignored.
        /// </summary>
        internal Housekeepingdettaglio CaricaHouseKeepingDettaglioCB(int id)
        {
            Housekeepingdettaglio rsult = new Housekeepingdettaglio();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var recordhkd = BRIRAFEN.housekeepingdettaglio.FirstOrDefault(x => x.IdHousekeeping == id && x.Tipo == "CB");
                if (recordhkd == null)
                {
                    recordhkd = new housekeepingdettaglio();
                    recordhkd.IdHousekeeping = id;
                    recordhkd.DataOra = DateTime.Now;
                }
                CopiaProprieta(recordhkd, rsult);
                // CaricaListaHouseKeepingTabelle opens a second context while this one is still
                // open.
                var listahktabella = CaricaListaHouseKeepingTabelle();
                foreach (var item in listahktabella.Where(z => z.Tipo == "B").OrderBy(z => z.Descrizione))
                {
                    rsult.ListaQuantita.Add(new Housekeepingdettaglioquantita() { IdHousekeepingtabelle = item.Id, DescrizioneHousekeepingtabelle = item.Descrizione });
                }
                // Each stored row is matched to a line by item Id. Lines with no stored row keep
                // empty quantities, and the save path skips them later.
                foreach (var recordhkdq in BRIRAFEN.housekeepingdettaglioquantita.Where(z => z.IdHousekeepingdettaglio == recordhkd.Id))
                {
                    var recq = rsult.ListaQuantita.FirstOrDefault(x => x.IdHousekeepingtabelle == recordhkdq.IdHousekeepingtabelle);
                    if (recq != null)
                    {
                        recq.Quantita = recordhkdq.Quantita;
                        recq.QuantitaRitirataSporca = recordhkdq.QuantitaRitirataSporca;
                        recq.QuantitaRitirataPulita = recordhkdq.QuantitaRitirataPulita;
                    }
                }
            }
            return rsult;
        }

        //da usare per le cameriere
        public void HouseKeepingCameriereAggiorna(Cameriere CamerieraCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Inserts or updates a maid. A new technician receives the maid category before
                // the model's values are copied onto it.
                var recordc = BRIRAFEN.tecnici.FirstOrDefault(z => z.Id == CamerieraCorrente.Id);
                if (recordc == null)
                {
                    recordc = new tecnici();
                    recordc.Tipo = idcategoriacameriere;
                    BRIRAFEN.tecnici.Add(recordc);
                }

                CopiaProprieta(CamerieraCorrente, recordc);
                // The technician is linked to the registry Id carried by the model.
                recordc.IdAnagrafica = CamerieraCorrente.Anagrafica.Id;
                var recordanag = BRIRAFEN.anagrafica.FirstOrDefault(z => z.Id == CamerieraCorrente.Anagrafica.Id);
                // When no registry record exists, a new one is attached through the navigation
                // property. It is saved with the technician, and the database key fills
                // IdAnagrafica.
                if (recordanag == null)
                {
                    recordanag = new anagrafica();
                    recordc.anagrafica = recordanag;
                }

                CopiaProprieta(CamerieraCorrente.Anagrafica, recordanag);
                // RagionprineVane is always rebuilt as "Cognome Nome", for example "Rossi Maria",
                // so edits made to it directly are overwritten.
                recordanag.RagionprineVane = recordanag.Cognome + " " + recordanag.Nome;
                BRIRAFEN.SaveChanges();
                // Both generated Ids are written back, so a second save of the same model updates
                // instead of inserting again.
                CamerieraCorrente.Id = recordc.Id;
                CamerieraCorrente.Anagrafica.Id = recordc.IdAnagrafica;
            }
        }

        /// <summary>
        /// Returns rooms: resources of a type with Tipo "C" in the given structure, where 0 means
        /// all. A room whose type allows overbooking is included only if it belongs to at least one
        /// sector. The result is sorted by Codice.
        /// </summary>
        internal ObservableCollection<Model.Risorse> GetCamere(int idstruttura)
        {
            ObservableCollection<Model.Risorse> lista = new ObservableCollection<Model.Risorse>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var listacamere = from Tris in BRIRAFEN.risorse
                                  join Ttipol in BRIRAFEN.tipologierisorse on Tris.IdTipologieRisorse equals Ttipol.Id
                                  where (idstruttura == 0 || Tris.IdStrutturaRicettiva == idstruttura) && Ttipol.Tipo == "C"
                                  && (Ttipol.swOverbooking == null || Ttipol.swOverbooking == false || (Tris.housekeepingsettoririsorse != null && Tris.housekeepingsettoririsorse.Count() != 0))
                                  select Tris;
                var listacamereq = listacamere.ToList();
                foreach (var item in listacamereq)
                {
                    Model.Risorse rec = new Model.Risorse();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
                //restituisco la lista ordinata per codice
                return new ObservableCollection<Model.Risorse>(lista.OrderBy(o=>o.Codice));
            }
        }

        /// <summary>
        /// Only sets the flag on the report row. An unknown id is ignored.
        /// </summary>
        internal void AggiornaNonRifatta(int idrapporto)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var rec = BRIRAFEN.housekeeping.FirstOrDefault(z => z.Id == idrapporto);
                if (rec != null)
                {
                    rec.PCswNonRifatta = true;
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Deletes a maid and the floors assigned to her in one SaveChanges. Her registry record is
        /// not removed.
        /// </summary>
        public void HouseKeepingCameriereCancella(Cameriere CamerieraCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.tecnici.FirstOrDefault(z => z.Id == CamerieraCorrente.Id);
                if (record != null)
                {
                    //cancello il piano assegnato alla cameriera
                    foreach (var recordcp in record.camerierepiani.Where(z => z.IdCameriera == record.Id).ToList()) BRIRAFEN.camerierepiani.Remove(recordcp);
                    BRIRAFEN.tecnici.Remove(record);
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Saves a preparation note and replaces all of bridator room lines. The old lines are removed
        /// and the caller's lines are added again as new rows, so line Ids are not kept across
        /// saves.
        /// </summary>
        public void HouseKeepingPreparazioneAggiorna(Model.Annotazioni PreparazioneCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The lines are loaded with Include so that the existing ones can be removed
                // below.
                var record = BRIRAFEN.annotazioni.Include("annotazionipreparazionecamere").FirstOrDefault(z => z.Id == PreparazioneCorrente.Id);
                if (record == null)
                {
                    record = new annotazioni();
                    BRIRAFEN.annotazioni.Add(record);
                }
                else
                {
                    // The old lines are removed before the new ones are added, so they are never
                    // merged.
                    foreach (var it in record.annotazionipreparazionecamere) BRIRAFEN.annotazionipreparazionecamere.Remove(it);
                }
                CopiaProprieta(PreparazioneCorrente, record);
                // Valore is cast to decimal? explicitly, because CopiaProprieta is not relied on
                // for this field.
                record.Valore = (decimal?)PreparazioneCorrente.Valore;
                foreach (var reca in PreparazioneCorrente.AnnotazioniPreparazioneCamere)
                {
                    annotazionipreparazionecamere recpc = new annotazionipreparazionecamere();
                    CopiaProprieta(reca, recpc);
                    // New lines are added through the navigation collection, so they are tied to
                    // this note when it is saved, even when the note itself is new.
                    record.annotazionipreparazionecamere.Add(recpc);
                }
                BRIRAFEN.SaveChanges();
                // The Id is written back so that a new note can be saved again as an update.
                PreparazioneCorrente.Id = record.Id;
            }
        }

        /// <summary>
        /// Deletes a preparation note after its room lines, both in one SaveChanges. An unknown Id
        /// is ignored.
        /// </summary>
        public void HouseKeepingPreparazioneCancella(Model.Annotazioni PreparazioneCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.annotazioni.FirstOrDefault(z => z.Id == PreparazioneCorrente.Id);
                if (record != null)
                {
                    foreach (var it in BRIRAFEN.annotazionipreparazionecamere.Where(z => z.IdAnnotazioni == record.Id).ToList()) BRIRAFEN.annotazionipreparazionecamere.Remove(it);
                    BRIRAFEN.annotazioni.Remove(record);
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns a copy of every accommodation structure, without filtering or sorting.
        /// </summary>
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> lista = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.strutturericettive)
                {
                    Strutturericettive rec = new Strutturericettive();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
            }
            return lista;
        }

        #endregion

        /// <summary>
        /// Builds report rows of one Tipo for the exact date datafiltro; unlike AggiungiTipo, it
        /// does not compare .Date. Each row carries its resource's code and order. Only under the
        /// license value "84" and only for "R" rows, the market of a reservation active that day on
        /// the same room is added. For "C" rows, every linen quantity of every detail is collected
        /// into ListaBiancheria.
        /// </summary>
        private ObservableCollection<Housekeeping> CaricaListaRapportoPiani(string tipocalcolo, int idstruttura, DateTime datafiltro)
        {
            ObservableCollection<Model.Housekeeping> rapportolist = new ObservableCollection<Model.Housekeeping>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var selectHkP = from Trp in BRIRAFEN.housekeeping
                                where Trp.Data == datafiltro && Trp.Tipo == tipocalcolo && (idstruttura == 0 || Trp.risorse.IdStrutturaRicettiva == idstruttura)
                                select new { dati = Trp, risorsa = Trp.risorse, dettagli = Trp.housekeepingdettaglio.Select(Trpd => new { dettaglio = Trpd, biancherie = Trpd.housekeepingdettaglioquantita.Select(Trpdq => new { housekeepingtabelle = Trpdq.housekeepingtabelle, housekeepingdettaglioquantita = Trpdq }) }) };

                var selectHkPq = selectHkP.ToList();
                //carico la lista degli idmercati individuando i componenti di ogni camera
                var selectmercato = from Tpr in BRIRAFEN.prenotazionirisorse
                                    where (Tpr.DataInizio == null && Tpr.prenotazionidettaglio.DataArrivo <= datafiltro || Tpr.DataInizio != null && Tpr.DataInizio <= datafiltro)
                                    && (Tpr.DataFine == null && Tpr.prenotazionidettaglio.DataPartenza > datafiltro || Tpr.DataFine != null && Tpr.DataFine >= datafiltro)
                                    select new { idrisorsa = Tpr.IdRisorsa, idmercato = Tpr.prenotazionidettaglio.prenotazioni.IdMercato };
                var listamercato = selectmercato.ToList();
                foreach (var item in selectHkPq)
                {
                    Housekeeping recordrp = new Housekeeping();
                    CopiaProprieta(item.dati, recordrp);
                    recordrp.Codice = item.risorsa.Codice;
                    recordrp.Ordine = item.risorsa.Ordine;
                    //se monoutenza estraggo l'id mercato dalle prenotazioni
                    if (InfoGlobali.LicenzaUso=="84" && tipocalcolo=="R")
                    {
                        // When several reservations are active on the same room, the first one
                        // returned gives the market.
                        var recordmercato= listamercato.FirstOrDefault(x => x.idrisorsa == item.risorsa.Id);
                        if (recordmercato != null) recordrp.IdMercato = recordmercato.idmercato;
                    }
                    rapportolist.Add(recordrp);
                    //leggo le biancherie per la cameriera
                    if (tipocalcolo == "C")
                    {
                        recordrp.ListaBiancheria = new ObservableCollection<Model.Biancheria>();
                        foreach (var hkd in item.dettagli)
                        {
                            // One entry is added per quantity row. The same item in two details
                            // gives two entries, with no sum.
                            foreach (var hkdq in hkd.biancherie) recordrp.ListaBiancheria.Add(new Model.Biancheria() { Id = hkdq.housekeepingtabelle.Id, Sigla = hkdq.housekeepingtabelle.Sigla, Quantita = hkdq.housekeepingdettaglioquantita.Quantita });
                        }
                    }
                }
            }
            return rapportolist;
        }

        /// <summary>
        /// Returns reservations that overlap the range and have a head housekeeper note, ordered by
        /// start date. A reservation overlaps when its DataFine is after the range start and its
        /// DataInizio is on or before the range end. For example, with the range 10 to 12, a stay
        /// from 8 to 10 is left out and one from 12 to 15 is included.
        /// </summary>
        internal ObservableCollection<Model.Prenotazioni> CaricaNotePrenotazioni(int id, DateTime dataInizioFiltro, DateTime dataFineFiltro)
        {
            ObservableCollection<Model.Prenotazioni> lista = new ObservableCollection<Model.Prenotazioni>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var prenlista = BRIRAFEN.prenotazioni.Where(x => x.DataFine > dataInizioFiltro && x.DataInizio <= dataFineFiltro && !string.IsNullOrEmpty(x.NoteGovernanteCapo)).OrderBy(x => x.DataInizio);
                foreach (prenotazioni item in prenlista)
                {
                    Model.Prenotazioni recprena = new Model.Prenotazioni();
                    recprena.Progressivo = item.Progressivo;
                    recprena.Descrizione = item.Descrizione;
                    recprena.DataInizio = item.DataInizio;
                    recprena.DataFine = item.DataFine;
                    recprena.Nota = item.NoteGovernanteCapo;
                    lista.Add(recprena);
                }
            }
            return lista;
        }

        /// <summary>
        /// Merges one preparation note into another. Every reference in reservations, reservation
        /// rooms and types, resources, note lines, floor reports and housekeeping rows is moved to
        /// the new Id and saved. Only after that is the old note deleted. First throws when the old
        /// note does not exist.
        /// </summary>
        internal void AccorpaPreparazione(int idelementodaaccorpare, int idelementonuovo)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.annotazioni.First(x => x.Id == idelementodaaccorpare);
                // Accorpa preparazione
                foreach (var recordp in BRIRAFEN.prenotazioni.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare)) recordp.IdPreparazioneCamera = idelementonuovo;
                foreach (var recordp in BRIRAFEN.prenotazionirisorse.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare)) recordp.IdPreparazioneCamera = idelementonuovo;
                foreach (var recordp in BRIRAFEN.prenotazionitipologie.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare)) recordp.IdPreparazioneCamera = idelementonuovo;
                foreach (var recordp in BRIRAFEN.risorse.Where(z => z.IdAnnotazioni == idelementodaaccorpare)) recordp.IdAnnotazioni = idelementonuovo;
                foreach (var recordp in BRIRAFEN.annotazionipreparazionecamere.Where(z => z.IdAnnotazioni == idelementodaaccorpare)) recordp.IdAnnotazioni = idelementonuovo;
                foreach (var recordp in BRIRAFEN.rapportopiani.Where(z => z.IdPreparazionePrecedente == idelementodaaccorpare)) recordp.IdPreparazionePrecedente = idelementonuovo;
                foreach (var recordp in BRIRAFEN.rapportopiani.Where(z => z.IdPreparazioneMovimentazione == idelementodaaccorpare)) recordp.IdPreparazioneMovimentazione = idelementonuovo;
                foreach (var recordp in BRIRAFEN.rapportopiani.Where(z => z.IdPreparazioneCamera == idelementodaaccorpare)) recordp.IdPreparazioneCamera = idelementonuovo;
                foreach (var recordp in BRIRAFEN.housekeeping.Where(z => z.IdPreparazionePrecedente == idelementodaaccorpare)) recordp.IdPreparazionePrecedente = idelementonuovo;
                foreach (var recordp in BRIRAFEN.housekeeping.Where(z => z.IdMovimentazione == idelementodaaccorpare)) recordp.IdMovimentazione = idelementonuovo;
                // The references are saved first, so no row still points at the note when it is
                // removed in the next save.
                BRIRAFEN.SaveChanges();
                BRIRAFEN.annotazioni.Remove(record);
                BRIRAFEN.SaveChanges();
            }
            // The cache becomes a new collection without the merged note. The surviving note is
            // not added or updated here.
            listapreparazionicamere = new ObservableCollection<Model.Annotazioni>(listapreparazionicamere.Where(x => x.Id != idelementodaaccorpare));
        }

        #region camere e settori

        /// <summary>
        /// Sets the default preparation note of each room. The save runs once per room, so a
        /// failure part-way keeps the rooms saved before it. Every Id in the list is expected to
        /// exist.
        /// </summary>
        internal void AggiornaCamereDefault(ObservableCollection<Model.Risorse> listaCamere)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in listaCamere)
                {
                    var recordcamera = BRIRAFEN.risorse.FirstOrDefault(x => x.Id == item.Id);
                    recordcamera.IdAnnotazioni = item.IdAnnotazioni;
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns true when at least one housekeeping row has the given Tipo and exactly the date
        /// datafiltro, time included.
        /// </summary>
        internal bool CheckEsistenzaRapporti(string tipocalcolo, int idstruttura, DateTime datafiltro)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var recordhk = BRIRAFEN.housekeeping.FirstOrDefault(x => x.Tipo == tipocalcolo && x.Data == datafiltro);
                return recordhk != null;
            }
        }

        /// <summary>
        /// For a reservation room that belongs to a guest's chain of rooms, returns the code of
        /// another room in that chain. "TD" returns the room that started most recently before the
        /// date; "TA" returns the earliest room starting on or after it. A room's start is its
        /// DataInizio or, when that is null, the arrival date. For example, with room 101 from the
        /// 10th and 205 from the 13th and the date the 13th, "TD" gives "101" and "TA" gives "205".
        /// Any other state, or no chain, returns null.
        /// </summary>
        private string LeggiCameraTrasferimento(prenotazionirisorse item, DateTime datafiltro, string stato)
        {
            string result = null;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var cambioc = BRIRAFEN.prenotazionicomponentirisorse.Include("prenotazionicomponenti").FirstOrDefault(x => x.IdPrenotazioniRisorse == item.Id);
                if (cambioc != null)
                {
                    int iditemc = cambioc.prenotazionicomponenti.Id;
                    var listacc = BRIRAFEN.prenotazionicomponentirisorse.Where(z => z.IdPrenotazioniComponenti == iditemc).Select(Tpcris => new { risorsa = Tpcris.prenotazionirisorse.risorse, datainizio = Tpcris.prenotazionirisorse.DataInizio == null ? Tpcris.prenotazionirisorse.prenotazionidettaglio.DataArrivo : (DateTime)Tpcris.prenotazionirisorse.DataInizio });
                    switch (stato)
                    {
                        case "TD":
                            {
                                var listaccq = listacc.Where(x => x.datainizio < datafiltro).OrderByDescending(o => o.datainizio);
                                // Count and then First send two queries. The second returns the
                                // room with the latest start before the date.
                                if (listaccq.Count() != 0) result = listaccq.First().risorsa.Codice;
                            }
                            break;
                        case "TA":
                            {
                                var listaccq = listacc.Where(x => x.datainizio >= datafiltro).OrderBy(o => o.datainizio);
                                if (listaccq.Count() != 0) result = listaccq.First().risorsa.Codice;
                            }
                            break;
                    }
                }
            }
            return result;
        }       

        #endregion

        /// <summary>
        /// Returns notes of one module and Tipo with only Id and Descrizione, sorted by
        /// Descrizione. Notes created by AggiungiNotaPreparazioneCamere have module 6 and Tipo
        /// "PC".
        /// </summary>
        internal ObservableCollection<Model.Annotazioni> GetAnnotazioni(int modulo, string tipo)
        {
            ObservableCollection<Model.Annotazioni> lista = new ObservableCollection<Model.Annotazioni>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (annotazioni item in BRIRAFEN.annotazioni.Where(z => z.Modulo == modulo && z.Tipo == tipo))
                {
                    Model.Annotazioni rec = new Model.Annotazioni();
                    rec.Id = item.Id;
                    rec.Descrizione = item.Descrizione;
                    lista.Add(rec);
                }
                return new ObservableCollection<Model.Annotazioni>(lista.OrderBy(o => o.Descrizione));
            }
        }

        /// <summary>
        /// Returns the table rows of Tipo "N" (head housekeeper notes) in the order the database
        /// returns them.
        /// </summary>
        public ObservableCollection<Housekeepingtabelle> GetNoteGovernante()
        {
            ObservableCollection<Housekeepingtabelle> lista = new ObservableCollection<Housekeepingtabelle>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.housekeepingtabelle.Where(x => x.Tipo == "N"))
                {
                    Housekeepingtabelle rec = new Housekeepingtabelle();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
            }
            return lista;
        }
        /// <summary>
        /// Returns channels of Tipo "M", as markets, with only Id and Descrizione.
        /// </summary>
        public ObservableCollection<Canali> CaricaMercati()
        {
            ObservableCollection<Canali> lista = new ObservableCollection<Canali>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.canali.Where(x => x.Tipo == "M"))
                {
                    Canali rec = new Canali();
                    rec.Id = item.Id;
                    rec.Descrizione = item.Descrizione;
                    lista.Add(rec);
                }
            }
            return lista;
        }

        /// <summary>
        /// Inserts or updates a report row. When it is linked to a reservation room and a movement,
        /// bridator PCNote is also copied to that reservation's housekeeping note. A null PCNote leaves
        /// the existing note unchanged.
        /// </summary>
        internal void AggiornaRapporto(HouseKeeping.Model.Housekeeping rapporto)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                Libreria.Model.housekeeping record = new Libreria.Model.housekeeping();
                // An existing report row is loaded, and First throws when its Id is missing. Id 0
                // keeps the new entity created above.
                if (rapporto.Id != 0) record = BRIRAFEN.housekeeping.First(x => x.Id == rapporto.Id);

                CopiaProprieta(rapporto, record);

                // The row is added only when its Id is still 0 after the copy. The generated key
                // is then written back to the model.
                if (record.Id == 0) BRIRAFEN.housekeeping.Add(record);
                BRIRAFEN.SaveChanges();
                rapporto.Id = record.Id;
                // The second save runs only when both the reservation room and the movement are
                // set.
                if (record.IdPrenotazioniRisorse != null && record.IdMovimentazione != null)
                {
                    if (record.PCNote != null) record.prenotazionirisorse.NoteGovernante = record.PCNote;
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Creates a room preparation note with module 6 and Tipo "PC" and returns its new Id. It
        /// returns null only when the saved Id is 0.
        /// </summary>
        internal int? AggiungiNotaPreparazioneCamere(string nota)
        {
            int? result = null;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                annotazioni record = new annotazioni();
                record.Descrizione = nota;
                record.Modulo = 6;
                record.Tipo = "PC";
                BRIRAFEN.annotazioni.Add(record);
                BRIRAFEN.SaveChanges();
                if (record.Id != 0) result = record.Id;
            }
            return result;
        }

        /// <summary>
        /// Returns every linen item (Tipo "B") sorted by Ordine, then Id.
        /// </summary>
        internal ObservableCollection<Biancheria> CaricaBiancheria()
        {
            ObservableCollection<Biancheria> lista = new ObservableCollection<Biancheria>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.housekeepingtabelle.Where(x => x.Tipo == "B").OrderBy(x => x.Ordine).ThenBy(x => x.Id))
                {
                    Biancheria rec = new Biancheria();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
            }
            return lista;
        }

        /// <summary>
        /// Like CaricaBiancheria, but leaves out items whose swBidet is true. A null flag counts as
        /// false.
        /// </summary>
        internal ObservableCollection<Biancheria> CaricaBiancheria160()
        {
            ObservableCollection<Biancheria> lista = new ObservableCollection<Biancheria>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.housekeepingtabelle.Where(x => x.Tipo == "B" && (x.swBidet == null || x.swBidet == false)).OrderBy(x => x.Ordine).ThenBy(x => x.Id))
                {
                    Biancheria rec = new Biancheria();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
            }
            return lista;
        }

        /// <summary>
        /// Returns the rooms assigned to a sector, across all periods, with each resource's code
        /// and order. The inner join drops assignments whose resource no longer exists.
        /// </summary>
        internal ObservableCollection<Housekeepingsettoririsorse> CaricaSettoriRisorse(int idsettore)
        {
            ObservableCollection<Housekeepingsettoririsorse> lista = new ObservableCollection<Housekeepingsettoririsorse>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var listar = from Thsr in BRIRAFEN.housekeepingsettoririsorse
                             join Tris in BRIRAFEN.risorse on Thsr.IdRisorsa equals Tris.Id
                             where Thsr.IdSettore == idsettore
                             select new { housekeepingsettoririsorse = Thsr, Codice = Tris.Codice, Ordine=Tris.Ordine };
                var listaq = listar.ToList();
                foreach (var item in listaq)
                {
                    Housekeepingsettoririsorse rec = new Housekeepingsettoririsorse();
                    CopiaProprieta(item.housekeepingsettoririsorse, rec);
                    rec.Risorsa = item.Codice;
                    rec.Ordine = item.Ordine;
                    lista.Add(rec);
                }
            }
            return lista;
        }

        /// <summary>
        /// Returns resources of type "C" or "O" that have no sector assignment overlapping the
        /// period, sorted by Ordine, then Codice. Overlap is inclusive at both ends. For example,
        /// an assignment from the 1st to the 10th blocks a period from the 10th to the 20th.
        /// </summary>
        internal ObservableCollection<Model.Risorse> CaricaRisorse(DateTime datainizio, DateTime datafine, ObservableCollection<Housekeepingsettoririsorse> listaPeriodoSettoriRisorse)
        {
            ObservableCollection<Model.Risorse> lista = new ObservableCollection<Model.Risorse>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var camerelist = from Tris in BRIRAFEN.risorse
                                 where (Tris.tipologierisorse.Tipo == "C" || Tris.tipologierisorse.Tipo == "O")
                                 select new { risorsa = Tris, impegni = Tris.housekeepingsettoririsorse.Where(Timp => Timp.DataFine >= datainizio && Timp.DataInizio <= datafine).Select(Timp => new { impegno = Timp }) };
                var camerelistq = camerelist.ToList();
                foreach (var item in camerelistq.Where(x => x.impegni.Count() == 0))
                {
                    Model.Risorse rec = new Model.Risorse();
                    CopiaProprieta(item.risorsa, rec);
                    lista.Add(rec);
                }
            }
            return new ObservableCollection<Model.Risorse>(lista.OrderBy(x => x.Ordine).ThenBy(x => x.Codice));
        }

        /// <summary>
        /// A sector period has no key of bridator own: bridator rows are grouped by IdSettore, DataInizio and
        /// DataFine. New rows are inserted first. Then every stored row of the same group that is
        /// no longer in the list is deleted. First throws on an empty list, and all the rows of the
        /// list are assumed to share the first row's period.
        /// </summary>
        internal void SalvaSettoriRisorse(ObservableCollection<Housekeepingsettoririsorse> listaPeriodoSettoriRisorse)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                //cicla tutte le risorse aggiungendo quelle che non sono presenti
                foreach (var item in listaPeriodoSettoriRisorse)
                {
                    // Each new row is saved at once and its Id is written back. The deletion pass
                    // below keeps only stored rows whose Id is in the list, so an unsaved row
                    // would not be recognized.
                    if (item.Id == 0)
                    {
                        var recordnew = new housekeepingsettoririsorse();
                        CopiaProprieta(item, recordnew);
                        BRIRAFEN.housekeepingsettoririsorse.Add(recordnew);
                        BRIRAFEN.SaveChanges();
                        item.Id = recordnew.Id;
                    }
                }
                //cicla tutti i componenti alla ricerca di eventuali cancellati
                Housekeepingsettoririsorse riferimento = listaPeriodoSettoriRisorse.First();
                // The group is matched on sector and exact start and end dates, taken from the
                // first row of the list.
                var listacomponenti = BRIRAFEN.housekeepingsettoririsorse.Where(x => x.IdSettore == riferimento.IdSettore && x.DataInizio == riferimento.DataInizio && x.DataFine == riferimento.DataFine).ToList();
                foreach (var item in listacomponenti)
                {
                    if (listaPeriodoSettoriRisorse.FirstOrDefault(x => x.Id == item.Id) == null)
                    {
                        BRIRAFEN.housekeepingsettoririsorse.Remove(item);
                    }
                }
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Moves a whole period to new dates. Every row with riferimento's sector and old dates
        /// gets the dates of periodoSettoriRisorseCorrente, so all the rooms of the period change
        /// together.
        /// </summary>
        internal void AggiornaPeriodoRisorse(Housekeepingsettoririsorse riferimento, Housekeepingsettoririsorse periodoSettoriRisorseCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var rectuttecomp = BRIRAFEN.housekeepingsettoririsorse.Where(x => x.IdSettore == riferimento.IdSettore && x.DataInizio == riferimento.DataInizio && x.DataFine == riferimento.DataFine).ToList();
                foreach (var item in rectuttecomp)
                {
                    item.DataInizio = periodoSettoriRisorseCorrente.DataInizio;
                    item.DataFine = periodoSettoriRisorseCorrente.DataFine;
                }
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Deletes every row of the period identified by riferimento's sector, start and end date,
        /// in one SaveChanges.
        /// </summary>
        internal void CancellaPeriodoRisorse(Housekeepingsettoririsorse riferimento)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var rectuttecomp = BRIRAFEN.housekeepingsettoririsorse.Where(x => x.IdSettore == riferimento.IdSettore && x.DataInizio == riferimento.DataInizio && x.DataFine == riferimento.DataFine).ToList();
                foreach (var item in rectuttecomp)
                {
                    BRIRAFEN.housekeepingsettoririsorse.Remove(item);
                }
                BRIRAFEN.SaveChanges();
            }
        }

        /// <summary>
        /// Inserts or updates a maid-to-sector assignment and writes the generated Id back to the
        /// model.
        /// </summary>
        internal void AggiornaSettoriCameriere(Housekeepingsettoricameriere settoriCameriereCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.housekeepingsettoricameriere.FirstOrDefault(x => x.Id == settoriCameriereCorrente.Id);
                if (record == null) record = new housekeepingsettoricameriere();
                CopiaProprieta(settoriCameriereCorrente, record);
                if (record.Id == 0) BRIRAFEN.housekeepingsettoricameriere.Add(record);
                BRIRAFEN.SaveChanges();
                settoriCameriereCorrente.Id = record.Id;
            }
        }

        /// <summary>
        /// Deletes the assignment when it exists and ignores an unknown Id.
        /// </summary>
        internal void CancellaSettoriCameriere(Housekeepingsettoricameriere settoriCameriereCorrente)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.housekeepingsettoricameriere.FirstOrDefault(x => x.Id == settoriCameriereCorrente.Id);
                if (record != null)
                {
                    BRIRAFEN.housekeepingsettoricameriere.Remove(record);
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns the sectors (table rows of Tipo "S") sorted by Sigla.
        /// </summary>
        public ObservableCollection<Housekeepingtabelle> CaricaListaSettori()
        {
            ObservableCollection<Housekeepingtabelle> lista = new ObservableCollection<Housekeepingtabelle>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var item in BRIRAFEN.housekeepingtabelle.Where(x => x.Tipo == "S"))
                {
                    Housekeepingtabelle rec = new Housekeepingtabelle();
                    CopiaProprieta(item, rec);
                    lista.Add(rec);
                }
            }
            var Tlista = new ObservableCollection<Housekeepingtabelle>(lista.OrderBy(o => o.Sigla));
            return Tlista;
        }

        /// <summary>
        /// Deletes a single room line of a preparation note by its own Id, leaving the note and its
        /// other lines in place.
        /// </summary>
        internal void CancellaPreparazioneCamere(int id)
        {
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var record = BRIRAFEN.annotazionipreparazionecamere.FirstOrDefault(x => x.Id == id);
                if (record != null)
                {
                    BRIRAFEN.annotazionipreparazionecamere.Remove(record);
                    BRIRAFEN.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Returns true only when a technician is logged in, exists, and belongs to a category with
        /// Tipo "FC", the same test CaricaListaFacchini makes. The category is read from the
        /// database here, not from the cache.
        /// </summary>
        internal bool LeggiDatiTecnico()
        {
            bool result = false;
            if (!FunzioniNumeriche.IsNullOrZero(InfoGlobali.TecnicoUtente))
            {
                //leggo le informazioni del tecnico esterno che ha effettuato l'accesso
                using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
                {
                    var record = BRIRAFEN.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (record != null)
                    {
                        var recordcat = BRIRAFEN.tecnicicategorie.FirstOrDefault(x => x.Id == record.Tipo);
                        if (recordcat != null && recordcat.Tipo == "FC")
                        {
                            result = true;
                        }
                    }
                }
            }
            return result;
        }

        //verifica se il calcolo è concluso ritornando false
        internal bool CheckCalcolo(int idstruttura, DateTime giorno)
        {
            // Returns false as soon as one "C" row exists for the structure on exactly that date.
            // Here idstruttura 0 matches only resources whose structure is 0, not every structure.
            bool result = true;
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var rechk = BRIRAFEN.housekeeping.FirstOrDefault(x => x.Tipo == "C" && x.risorse.IdStrutturaRicettiva == idstruttura && x.Data == giorno);
                if (rechk != null) result = false;
            }
            return result;
        }
    }
}
