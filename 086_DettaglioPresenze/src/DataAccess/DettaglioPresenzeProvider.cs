/*
 * Loads lookup lists and charge records from the database context and copies each entity into a
 * model object with GestioneDB.CopiaProprieta. The constructor reads departments and services once
 * and keeps them in two fields, so CaricaReparti, CaricaServizi and CaricaArrangiamenti answer
 * from data as it stood when the provider was built. The other loaders and both existence checks
 * open a fresh context on each call. CaricaAddebiti is the one query with real logic: it selects
 * charges for a date and optionally a structure, derives each charge's channel, and hides charges
 * on register sectional 9 unless the global visibility level is 9.
 */
using System;
using System.Data;
using System.Linq;
using DettaglioPresenze.Model;
using Libreria;
using static Libreria.GestioneDB;
using Libreria.DataContext;
using Libreria.Model;
using System.Linq.Expressions;
using System.Collections.ObjectModel;
using GestioneAnagrafica.Model;

namespace DettaglioPresenze.DataAccess
{
    public class DettaglioPresenzeProvider
    {
        /// <summary>
        /// Filled once by the constructor and handed out as the same instances, so a change made
        /// through one caller's collection is seen by every later caller.
        /// </summary>
        ObservableCollection<Reparti> listareparti;
        ObservableCollection<Servizi> listaservizi;
        public DettaglioPresenzeProvider()
        {
            listareparti = new ObservableCollection<Reparti>();
            using (LibreriaDBContext context = new())
            {
                foreach (var x in context.reparti)
                {
                    Reparti rep = new();
                    GestioneDB.CopiaProprieta(x, rep);
                    listareparti.Add(rep);
                }
                // The list is rebuilt as a new collection ordered by Descrizione, replacing the
                // unordered one filled above.
                listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione));
                listaservizi = new ObservableCollection<Servizi>();
                // Only articles with a non-empty htlTipoServizio become services; this cached list
                // is also the source that CaricaArrangiamenti filters.
                foreach (var x in from T1 in context.articoli
                                  where !string.IsNullOrEmpty(T1.htlTipoServizio)
                                  select T1)
                {
                    Servizi art = new();
                    GestioneDB.CopiaProprieta(x, art);
                    listaservizi.Add(art);
                }

            }
        }
        internal ObservableCollection<Servizi> CaricaServizi()
        {
            return listaservizi;
        }

        internal ObservableCollection<Reparti> CaricaReparti()
        {
            return listareparti;
        }

        internal ObservableCollection<Canali> CaricaCanali()
        {
            ObservableCollection<Canali> lista = new ObservableCollection<Canali>();
            using (LibreriaDBContext context = new())
            {
                // Channels whose Tipo is "R" are left out.
                foreach (var x in from T1 in context.canali
                                  where T1.Tipo != "R"
                                  select T1)
                {
                    Canali can = new();
                    GestioneDB.CopiaProprieta(x, can);
                    lista.Add(can);
                }
                return lista;
            }
        }
        internal ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Strutturericettive> lista = new ObservableCollection<Strutturericettive>();
            using (LibreriaDBContext context = new())
            {
                foreach (var x in context.strutturericettive)
                {
                    Strutturericettive tab = new();
                    GestioneDB.CopiaProprieta(x, tab);
                    lista.Add(tab);
                }
            }
            return lista;
        }
        internal ObservableCollection<Addebiti> CaricaAddebiti(int idstruttura, DateTime datafiltro)
        {
            using (LibreriaDBContext context = new())
            {
                ObservableCollection<Addebiti> lista = new ObservableCollection<Addebiti>();
                // Keeps charges on exactly datafiltro that belong to a booking component, and
                // drops those whose booking has swEscludiProduzione set to true (null counts as
                // not excluded).
                var query = context.addebiti
                    .Where(Tadd => Tadd.DataAddebito == datafiltro)
                    .Where(Tadd => Tadd.IdPrenotazioniComponenti != null && (Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione == null || Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.swEscludiProduzione != true))
                    .Select(Tadd => new
                    {
                        addebito = Tadd,
                        servizio = Tadd.articoli,
                        idstruttura = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva == null ? (int?)idstruttura : Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdStrutturaRicettiva,
                        canalegpa = Tadd.gestionepuntiaddebito != null && Tadd.gestionepuntiaddebito.canali != null ? Tadd.gestionepuntiaddebito.canali : null,
                        idcanaleea = Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.Stato == "EA" ? Tadd.prenotazionicomponenti.prenotazionidettaglio.prenotazioni.IdCanale : null,
                        swesclusione = Tadd.IdCassa != null && Tadd.cassa.Sezionale == 9 ? true : false
                    });
                // Zero means no structure filter. Because a booking without a structure was given
                // the requested id in the projection, such bookings always pass: with idstruttura
                // 3, a booking with no structure becomes 3 and is kept.
                if (idstruttura != 0)
                    query = query.Where(x => x.idstruttura == idstruttura);
                // swesclusione is true when the charge has a register whose Sezionale is 9; only
                // visibility level 9 still sees those charges.
                if (InfoGlobali.LivelloVisibilita != 9)
                    query = query.Where(x => x.swesclusione != true);
                foreach (var x in query)
                {
                    Addebiti a = new();
                    GestioneDB.CopiaProprieta(x.addebito, a);
                    // Only Id, Descrizione and htlTipoServizio of the article are copied into a
                    // new Servizio.
                    a.Servizio = new();
                    a.Servizio.Id = x.servizio.Id;
                    a.Servizio.Descrizione = x.servizio.Descrizione;
                    a.Servizio.htlTipoServizio = x.servizio.htlTipoServizio;
                    // The channel comes from the charge point's channel when there is one.
                    // Otherwise it is the booking's channel, but only when the booking's Stato is
                    // "EA"; in every other case it stays null.
                    if(x.canalegpa != null)
                        a.CanaleAddebito = x.canalegpa.Id;
                    else
                        a.CanaleAddebito = x.idcanaleea;

                    lista.Add(a);
                }
                return new ObservableCollection<Addebiti>(lista);

            }
        }

        internal ObservableCollection<Tipologierisorse> CaricaTipologie()
        {
            ObservableCollection<Tipologierisorse> lista = new ObservableCollection<Tipologierisorse>();
            using (LibreriaDBContext context = new())
            {
                // Only resource types of Tipo "C" are loaded, the same type ControlloCamera
                // matches against.
                foreach (var x in from T1 in context.tipologierisorse
                                  where T1.Tipo == "C"
                                  select T1)
                {
                    Tipologierisorse tip = new();
                    GestioneDB.CopiaProprieta(x, tip);
                    lista.Add(tip);
                }
                return lista;
            }
        }

        internal bool ControlloCamera(string camera)
        {
            using (LibreriaDBContext context = new())
            {
                // Matches the room code case-insensitively, and only among resources whose type
                // has Tipo "C"; any match returns true.
                risorse query = (from Tris in context.risorse
                                 join Ttipolris in context.tipologierisorse on Tris.IdTipologieRisorse equals Ttipolris.Id
                                 where Tris.Codice.ToUpper() == camera.ToUpper() && Ttipolris.Tipo == "C"
                                 select Tris).FirstOrDefault();
                if (query != null)
                    return true;
                else
                    return false;
            }
        }
        internal ObservableCollection<Clifor> CaricaClifor()
        {
            ObservableCollection<Clifor> lista = new ObservableCollection<Clifor>();
            using (LibreriaDBContext context = new())
            {
                // The inner join means a client is returned only when it has htlTipoCliente set
                // and a matching anagrafica row.
                var query = (from Tclifor in context.clifor
                             join Tanag in context.anagrafica on Tclifor.IdAnagrafica equals Tanag.Id
                             where Tclifor.htlTipoCliente != null
                             select new { clifor = Tclifor, ragsoc = Tanag.RagionprineVane }).ToList();

                foreach (var x in query)
                {
                    Clifor cli = new();
                    // RagionprineVane comes from the joined anagrafica row, so it is set after the
                    // property copy.
                    GestioneDB.CopiaProprieta(x.clifor, cli);
                    cli.RagionprineVane = x.ragsoc;
                    lista.Add(cli);
                }
                return lista;
            }
        }

        internal ObservableCollection<Ctrhotel> CaricaCtrHotel()
        {
            ObservableCollection<Ctrhotel> lista = new ObservableCollection<Ctrhotel>();
            // A blank Ctrhotel is added before the database rows, so the list holds one more entry
            // than the table; after sorting by Descrizione its place depends on that default
            // description.
            lista.Add(new());
            using (LibreriaDBContext context = new())
            {
                foreach (var x in context.ctrhotel)
                {
                    Ctrhotel tab = new();
                    GestioneDB.CopiaProprieta(x, tab);
                    lista.Add(tab);
                }
                return new ObservableCollection<Ctrhotel>(lista.OrderBy(o => o.Descrizione));
            }
        }

        internal bool ControlloArrangiamento(string arrangiamento)
        {
            using (LibreriaDBContext context = new())
            {
                articoli art = null;
                // A trailing "*" turns the check into a prefix match: "MP*" accepts any article
                // code starting with "MP", ignoring case. Without it the whole code must match
                // exactly. In both cases the article must have htlTipoServizio "A".
                if (arrangiamento.Substring(arrangiamento.Length - 1, 1) == "*")
                    art = context.articoli.FirstOrDefault(x => x.Codice.ToUpper().StartsWith(arrangiamento.ToUpper().Substring(0,arrangiamento.Length - 1)) && x.htlTipoServizio == "A");
                else
                    art = context.articoli.FirstOrDefault(x => x.Codice.ToUpper() == arrangiamento.ToUpper() && x.htlTipoServizio == "A");
                if (art != null)
                    return true;
                else
                    return false;
            }
        }

        internal ObservableCollection<Servizi> CaricaArrangiamenti()
        {
            // Filters the cached services to htlTipoServizio "A", the same type
            // ControlloArrangiamento checks, and returns a new collection on each call.
            return new ObservableCollection<Servizi>(listaservizi.Where(x => x.htlTipoServizio == "A"));
        }
    }
}
