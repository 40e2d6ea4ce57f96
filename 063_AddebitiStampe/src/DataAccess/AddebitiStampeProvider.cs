/*
 * Loads lookup data for a charge-printing screen and decides, charge by charge, which rows to
 * print. The constructor reads departments, services with their department links, channels and
 * users once and caches them in fields. The Carica methods hand out those cached lists, while
 * structures, goods groups and customers are read fresh from the database on each call.
 * PreparaAddebiti runs the view model's filters against one charge and its related records and
 * builds the printable row. The blank user and the channel with Id 0 that the list methods add are
 * the entries the filters read as "no filter".
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;


using AddebitiStampe.Model;
using AddebitiStampe.VVModel;
using Libreria.Model;
using Libreria.GestioneTabelle;
using static Libreria.GestioneDB;
using Libreria.DataContext;

namespace AddebitiStampe.DataAccess
{
    public class AddebitiStampeProvider
    {

        /// <summary>
        /// Filled once by the constructor and never reloaded, so data changed in the database later
        /// is not seen by this instance.
        /// </summary>
        ObservableCollection<Reparti> listareparti;
        ObservableCollection<Servizi> listaservizi;
        ObservableCollection<Canali> listacanali;
        ObservableCollection<Tabelle> listautenti;

        /// <summary>
        /// Licence number from InfoGlobali, converted to int so it can be compared with the users'
        /// LicenzaUso column.
        /// </summary>
        int LicenzaUso;

        public AddebitiStampeProvider()
        {
            // Convert.ToInt32 throws if InfoGlobali.LicenzaUso is not a valid number, so the
            // provider cannot be built without a valid licence value.
            LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

            listareparti = new ObservableCollection<Reparti>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Each entity is copied into a model object through CopiaProprieta, so the cached
                // lists do not hold entities from the context that is disposed at the end of this
                // block.
                foreach (var item in BRIRAFEN.reparti)
                    {
                        Reparti kp = new Model.Reparti();
                        CopiaProprieta(item, kp);
                        listareparti.Add(kp);
                    }
                    // Replaces the list built above with a copy sorted by Descrizione, so
                    // CaricaReparti returns departments in alphabetical order.
                    listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione));

                listaservizi = new ObservableCollection<Servizi>();
                // Only articles of service type "S" or arrangement type "A" are loaded. Each
                // carries bridator department links, fetched by a subquery per article.
                var articoliquery =  from Tarticoli in BRIRAFEN.articoli
                                         where Tarticoli.htlTipoServizio == "S" || Tarticoli.htlTipoServizio == "A"
                                         select new
                                         {
                                             articoli = Tarticoli,
                                             servizireparti = (from z in BRIRAFEN.servizireparti
                                                           where z.IdServizio == Tarticoli.Id
                                                           select z).ToList()
                                         };
                    // Services keep the query's order and are not sorted, unlike departments.
                    foreach (var item in articoliquery.ToList())
                    {
                        Servizi kp = new Model.Servizi();
                        CopiaProprieta(item.articoli, kp);
                        kp.Reparti = new ObservableCollection<Model.Servizireparti>();
                        // A service with no department links still gets an empty Reparti
                        // collection, so callers never find it null.
                        if (item.servizireparti != null)
                        {
                            foreach (var r in item.servizireparti)
                            {
                                Servizireparti kr = new Model.Servizireparti();
                                CopiaProprieta(r, kr);
                                kp.Reparti.Add(kr);
                            }
                        }
                        listaservizi.Add(kp);
                    }

                listacanali = new ObservableCollection<Canali>();
                    // All channels are cached here whatever their type; CaricaCanali filters them
                    // by Tipo on each request.
                    foreach (var item in BRIRAFEN.canali)
                    {
                        var result = new Canali();
                        CopiaProprieta(item, result);
                        listacanali.Add(result);
                    }
                }

            listautenti = new ObservableCollection<Tabelle>();
            using (var BRIRAFEN = new LibreriaSystemContext())
            {
                // The blank first entry (Codice "") is the "any user" choice; PreparaAddebiti
                // skips the user filter when the selected code is empty.
                listautenti = new ObservableCollection<Tabelle>();
                listautenti.Add(new Tabelle { Codice = "", Descrizione = "" });
                // Keeps only users of the current licence and drops the one whose code is "admin"
                // in any letter case, such as "Admin".
                foreach (var item in (BRIRAFEN.utenti.Where(x => x.LicenzaUso == LicenzaUso && x.Codice.ToLower() != "admin")).ToList())
                {
                    var result = new Tabelle();
                    result.Codice = item.Codice;
                    result.Descrizione = item.Descrizione;
                    listautenti.Add(result);
                }
            }
        }

        internal ObservableCollection<Servizi> CaricaServizi()
        {
            // Returns the shared cached instance, so a caller that edits the collection changes it
            // for every later caller too.
            return listaservizi;
        }

        internal ObservableCollection<Reparti> CaricaReparti()
        {
            return listareparti;
        }

        internal ObservableCollection<Canali> CaricaCanali(string tipo)
        {
            // Builds a new collection on each call, filtered by Tipo and sorted by Descrizione.
            // The entry with Id 0 is inserted after sorting so it always comes first, and
            // PreparaAddebiti reads Id 0 as "no channel filter".
            var result = new ObservableCollection<Canali>(listacanali.Where(x => x.Tipo == tipo).OrderBy(o => o.Descrizione));
            result.Insert(0, new Canali { Id = 0, Descrizione = "" });
            return result;
        }

        internal ObservableCollection<Tabelle> CaricaUtenti()
        {
            return listautenti;
        }

        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            // Read from the database on every call and returned unsorted.
            ObservableCollection<Strutturericettive> struttureRicettive = new ObservableCollection<Strutturericettive>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var journalitem in BRIRAFEN.strutturericettive)
                {
                    Strutturericettive kp = new Model.Strutturericettive();
                    CopiaProprieta(journalitem, kp);
                    struttureRicettive.Add(kp);
                }
            }
            return struttureRicettive;
        }

        internal ObservableCollection<Gruppimerce> CaricaGruppimerce()
        {
            ObservableCollection<Gruppimerce> gruppimerce = new ObservableCollection<Gruppimerce>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var journalitem in BRIRAFEN.gruppimerce)
                {
                    Gruppimerce kp = new Model.Gruppimerce();
                    CopiaProprieta(journalitem, kp);
                    gruppimerce.Add(kp);
                }
            }
            // The goods groups are sorted by Descrizione only after they are loaded; a new
            // collection is returned on each call.
            ObservableCollection<Gruppimerce> gruppimerceordinate = new ObservableCollection<Model.Gruppimerce>(gruppimerce.OrderBy(o => o.Descrizione));
            return gruppimerceordinate;
        }

        internal ObservableCollection<Clifor> GetClifor()
        {
            ObservableCollection<Clifor> cliforlist = new ObservableCollection<Clifor>();
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // The inner join drops customers that have no matching anagrafica row, and the
                // where clause keeps only rows whose htlTipoCliente is set.
                var cliforquery = from Tclifor in BRIRAFEN.clifor
                                  join Tanag in BRIRAFEN.anagrafica on Tclifor.IdAnagrafica equals Tanag.Id
                                  where Tclifor.htlTipoCliente != null
                                  select new { Tclifor.Id, Tclifor.Codice, Tanag.RagionprineVane };

                foreach (var item in cliforquery.ToList())
                {
                    Clifor kp = new Clifor();
                    kp.Id = item.Id;
                    kp.Codice = item.Codice;
                    kp.RagionprineVane = item.RagionprineVane;
                    cliforlist.Add(kp);
                }
            }
            return cliforlist;
        }

        internal void AggiornaDate(int? prenotazioneFiltro, ref DateTime dataInizioFiltro, ref DateTime dataFineFiltro)
        { 
            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Looks up the booking by Progressivo and takes the first match.
                var prenotazioneitem = (from x in BRIRAFEN.prenotazioni
                                    where x.Progressivo == prenotazioneFiltro
                                    select x).FirstOrDefault();
                // When no booking matches, both ref dates keep the values the caller passed in.
                if (prenotazioneitem != null)
                {
                    dataInizioFiltro = prenotazioneitem.DataInizio;
                    dataFineFiltro = prenotazioneitem.DataFine;
                }
            }
        }

        /// <summary>
        /// Builds one printable row for a charge, or returns null when any active filter rejects
        /// it. Filters only ever clear swInserisci, so their order does not change which charges
        /// are kept. Articolo is dereferenced by the goods-group and arrangement filters before bridator
        /// null check further down.
        /// </summary>
        internal AddebitiStampe.Model.AddebitiStampe PreparaAddebiti(addebiti item, prenotazionicomponenti Componente, prenotazionidettaglio Dettaglio, prenotazioni Prenotazione, 
                                                                    anagrafica Anagrafica, articoli Articolo, cassa Cassa, AddebitiStampe.VVModel.AddebitiStampeVVM model, gestionepuntiaddebito itemgpa)
        {
            bool swInserisci = true;

            // An empty department selection means no department filter. A charge passes if bridator own
            // department is selected or if any ancestor is, found by walking IdParent through the
            // full department list.
            ObservableCollection<Reparti> listareparticombo = new ObservableCollection<Reparti>(model.ListaRepartiGestioneCombo.Where(x => x.IsSelected));
            if (listareparticombo.Count > 0)
            {
                // Example: the charge is in department 7, department 7's IdParent is 3, and only 3
                // is selected. Department 7 is not in the selection, so the loop below starts from
                // 7, finds its parent 3 selected and keeps the charge.
                Reparti reparto = listareparticombo.FirstOrDefault(x => x.Id == item.IdReparto);
                if (reparto == null)
                {
                    swInserisci = false;
                    Reparti repartocomp = listareparti.FirstOrDefault(x => x.Id == item.IdReparto);
                    // The walk stops at a department with no IdParent, or at one missing from the
                    // cached list, and the charge then stays excluded.
                    while (repartocomp != null && repartocomp.IdParent != null)
                    {
                        if (listareparticombo.FirstOrDefault(x => x.Id == repartocomp.IdParent) != null)
                        {
                            swInserisci = true;
                            break;
                        }
                        repartocomp = listareparti.FirstOrDefault(x => x.Id == repartocomp.IdParent);
                    }
                }
            }

            ObservableCollection<Gruppimerce> listagruppimerce = new ObservableCollection<Gruppimerce>(model.ListaGruppiMerceGestioneCombo.Where(x => x.IsSelected));
            // Skipped when the department filter has already rejected the charge. The ancestor
            // walk here uses model.ListaGruppimerce, not a list cached in this class.
            if (swInserisci && (listagruppimerce.Count > 0))
            {
                Gruppimerce gruppo = listagruppimerce.FirstOrDefault(x => x.Id == Articolo.IdGruppoMerce);
                if (gruppo == null)
                {
                    swInserisci = false;
                    Gruppimerce gruppocomp = model.ListaGruppimerce.FirstOrDefault(x => x.Id == Articolo.IdGruppoMerce);
                    while (gruppocomp != null && gruppocomp.IdParent != null)
                    {
                        if (listagruppimerce.FirstOrDefault(x => x.Id == gruppocomp.IdParent) != null)
                        {
                            swInserisci = true;
                            break;
                        }
                        gruppocomp = model.ListaGruppimerce.FirstOrDefault(x => x.Id == gruppocomp.IdParent);
                    }
                }
            }

            if (model.ServizioFiltro != null && model.ServizioFiltro.Id != item.IdServizi)
                swInserisci = false;


            // A cash document with Sezionale 9 hides its charges unless the global visibility
            // level is also 9.
            if (Cassa != null && InfoGlobali.LivelloVisibilita != 9 && Cassa.Sezionale == 9)
                swInserisci = false;


            if ((model.EntitaFiltro != null) && model.EntitaFiltro.Id != item.IdPrenotazioniComponenti)
                swInserisci = false;

            if (model.swEscludiIncassati && item.IdCassa != null)
                swInserisci = false;

            if (model.swEscludiNonIncassati && item.IdCassa == null)
                swInserisci = false;

            // A SezionaleFiltro of 0 means no filter. Any other value also drops charges that have
            // no cash document.
            if (model.SezionaleFiltro != 0 && (Cassa == null || Cassa.Sezionale != model.SezionaleFiltro))
                swInserisci = false;

            if (model.swEscludiArrangiamenti && Articolo.htlTipoServizio == "A")
                swInserisci = false;

            // A null user or the blank entry from CaricaUtenti applies no filter; otherwise only
            // charges entered by that user's code pass.
            if (model.UtenteCorrente != null)
                if (!String.IsNullOrEmpty(model.UtenteCorrente.Codice))
                    if (item.Utente != model.UtenteCorrente.Codice)
                        swInserisci = false;

            // Drops charges with no booking component, and charges whose booking has
            // swEscludiProduzione set; a null flag counts as false.
            if (model.swEscludiFuoriProduzione)
                if (item.IdPrenotazioniComponenti == null || (Prenotazione != null && Prenotazione.swEscludiProduzione.GetValueOrDefault()))
                    swInserisci = false;

            // The reverse of the previous filter: drops charges tied to a booking whose flag is
            // false or null. Charges with no component, or with a null Prenotazione, pass.
            if (model.swSoloFuoriProduzione)
                if ((item.IdPrenotazioniComponenti != null) && (Prenotazione != null && !Prenotazione.swEscludiProduzione.GetValueOrDefault()))
                    swInserisci = false;


            // Restaurant channel is matched on the charge point record itemgpa, not on the
            // booking, so a charge without itemgpa fails whenever this filter is active.
            if (model.CanaleRistorazioneFiltro != null && model.CanaleRistorazioneFiltro.Id != 0)
                if (itemgpa == null || (itemgpa.IdCanali != model.CanaleRistorazioneFiltro.Id))
                    swInserisci = false;

            // Channel and market filters both ignore the Id 0 entry and fail charges that have no
            // booking.
            if (model.CanaleFiltro != null && model.CanaleFiltro.Id != 0)
                if (Prenotazione == null || (Prenotazione.IdCanale != model.CanaleFiltro.Id))
                    swInserisci = false;

            if (model.MercatoFiltro != null && model.MercatoFiltro.Id != 0)
                if (Prenotazione == null || (Prenotazione.IdMercato != model.MercatoFiltro.Id))
                    swInserisci = false;

            // Unlike the channel filters, there is no Id 0 exception here: any selected customer
            // requires a booking with the same IdClifor.
            if (model.CliforFiltro != null)
                if (Prenotazione == null || (Prenotazione.IdClifor != model.CliforFiltro.Id))
                    swInserisci = false;

            if (swInserisci)
            {
                AddebitiStampe.Model.AddebitiStampe result = new AddebitiStampe.Model.AddebitiStampe();
                CopiaProprieta(item, result);
                // When a component is present, the text ends up as the anagrafica's
                // RagionprineVane, or as the booking's Descrizione when there is no anagrafica,
                // because those assignments run last.
                if (Componente != null)
                {
                    if (result.Destinatario != null)
                        result.DescrizioneDestinatario = result.Destinatario.Descrizione;

                    if (Anagrafica != null)
                        result.DescrizioneDestinatario = Anagrafica.RagionprineVane;
                    else
                        result.DescrizioneDestinatario = Prenotazione.Descrizione;
                }
                // The department name comes from the full cached list, not from the department
                // filter selection.
                result.Reparto = listareparti.FirstOrDefault(x => x.Id == item.IdReparto);
                if (result.Reparto != null)
                    result.DescrizioneReparto = result.Reparto.Descrizione;
                // Servizio is always created, so a charge with no article still has a Servizio
                // holding default values.
                result.Servizio = new Servizi();
                if (Articolo != null)
                {
                    result.Servizio.Id = Articolo.Id;
                    result.Servizio.Codice = Articolo.Codice;
                    result.Servizio.Descrizione = Articolo.Descrizione;
                    // Example: Codice "B01" and Descrizione "Breakfast" give "B01 Breakfast". A
                    // non-empty DescrizioneVariabile copied from the charge then replaces it.
                    result.DescrizioneServizio = Articolo.Codice + " " + Articolo.Descrizione;
                    result.Servizio.IdGruppoMerce = Articolo.IdGruppoMerce;
                    if (Articolo.IdGruppoMerce != null)
                    {
                        Gruppimerce gruppo = model.ListaGruppimerce.FirstOrDefault(x => x.Id == Articolo.IdGruppoMerce);
                        if (gruppo != null)
                            result.DescrizioneMerce = gruppo.Descrizione;
                    }
                    if (!String.IsNullOrEmpty(result.DescrizioneVariabile))
                        result.DescrizioneServizio = result.DescrizioneVariabile;
                }
                // Depends on IdCassa, not on Cassa, so callers must pass the cash record whenever
                // the charge has one. Example: TipoDocumento "F", NumeroDocumento 12 and Sezionale
                // 1 give the short date followed by " F12/1".
                if (item.IdCassa != null)
                    result.EstremiCassa = Cassa.DataDocumento.ToShortDateString() + " " + Cassa.TipoDocumento + Cassa.NumeroDocumento.ToString() + "/" + Cassa.Sezionale;

                return result;
            }
            else
            {
                // Callers get null for a rejected charge and must skip it rather than add it to
                // the printout.
                return null;
            }
        }
    }
}
