using CalcoliMensili.Model;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.Classi;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows.Controls;

namespace CalcoliMensili.DataAccess
{
    public partial class CalcoliMensiliProvider
    {
        public Dgpaghe DGpaghe = new();
        public CalcoliMensiliProvider()
        {
            // Takes the first general payroll settings row; when none is stored, DGpaghe ends up
            // null and the instance created by the field initializer is discarded.
            DGpaghe = GestioneDB.CaricaDati<Dgpaghe, dgpaghe>(new()).FirstOrDefault();
        }
        internal ObservableCollection<Codicidm> GetCodicidm()
        {
            return GestioneDB.CaricaDatiFiles<Codicidm, codicidm>();
        }
        internal ObservableCollection<Incentiviinps> GetIncentiviInps()
        {
            return GestioneDB.CaricaDatiFiles<Incentiviinps, incentiviinps>();
        }
        internal ObservableCollection<Vocipaga> GetVocipaga()
        {
            return GestioneDB.CaricaDati<Vocipaga, vocipaga>(new());
        }
        internal ObservableCollection<Ritenuteenti> GetRitenuteEnti()
        {
            return GestioneDB.CaricaDati<Ritenuteenti, ritenuteenti>(new());
        }
        /// <summary>
        /// Builds the activities of the given company with site details, contribution bodies and
        /// bilateral body; a company with no activities yields an empty collection.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita(Aziende azienda)
        {
            ObservableCollection<Aziendeattivita> Listaa = new();
            var Comuni = RicercaComuneProvider.ListaComuni;
            Listaa.Clear();
            using (LibreriaDBContext db = new())
            {
                // Projecting the site fields, bodies, supplements, fund contributions and
                // bilateral body into one shape loads the whole activity graph in this single
                // query instead of one query per navigation.
                var Listaattivita = from aziendeattivita in db.aziendeattivita
                                    where aziendeattivita.IdAziende == azienda.Id
                                    select new
                                    {
                                        aziendeattivita,
                                        aziendesedi = new
                                        {
                                            aziendeattivita.aziendesedi.GiornoPatrono,
                                            aziendeattivita.aziendesedi.UnitaOperativa,
                                            aziendeattivita.aziendesedi.UnitaProduttiva,
                                            aziendeattivita.aziendesedi.anagrafica
                                        },
                                        aziendeattivitaenti = aziendeattivita.aziendeattivitaenti.Select(aziendeattivitaenti => new
                                        {
                                            aziendeenti = new
                                            {
                                                aziendeattivitaenti.aziendeenti,
                                                aziendeentiintegrazioni = aziendeattivitaenti.aziendeenti.aziendeentiintegrazioni,
                                                casseedili = new
                                                {
                                                    casseedilicontributi = aziendeattivitaenti.aziendeenti.casseedili.casseedilicontributi
                                                }
                                            }
                                        }).ToList(),
                                        aziendeattivita.entibilaterali
                                    };
                // The query runs as this loop enumerates it, so the context must stay open until
                // the loop ends; each row is copied into model objects so nothing returned holds
                // on to the context.
                foreach (var item in Listaattivita)
                {
                    Aziendeattivita attivita = new();
                    GestioneDB.CopiaProprieta(item.aziendeattivita, attivita);
                    if (item.aziendesedi != null && item.aziendesedi.GiornoPatrono != null)
                        attivita.GiornoPatrono = item.aziendesedi.GiornoPatrono;
                    // Postcode, operating unit and production unit are copied only when the site's
                    // registry record has a legal town, so a site without one leaves all of these
                    // unset.
                    if (item.aziendesedi != null && item.aziendesedi.anagrafica != null && item.aziendesedi.anagrafica.ComuneLegale != null)
                    {
                        attivita.ComuneSede = item.aziendesedi.anagrafica.ComuneLegale;
                        // The province is found by matching the town name against the cached town
                        // list; when no town has that exact name, ProvinciaSede keeps bridator default
                        // value.
                        var comunecompleto = Comuni.FirstOrDefault(s => s.Nome == item.aziendesedi.anagrafica.ComuneLegale);
                        if (comunecompleto != null)
                            attivita.ProvinciaSede = (int)comunecompleto.IdProvincia;
                        attivita.CapSede = item.aziendesedi.anagrafica.CapLegale;
                        attivita.UnitaOperativa = item.aziendesedi.UnitaOperativa;
                        attivita.UnitaProduttiva = item.aziendesedi.UnitaProduttiva;
                    }
                    // ListaEnti is always assigned, so an activity with no bodies gets an empty
                    // list rather than none.
                    attivita.ListaEnti = new();
                    foreach (var enti in item.aziendeattivitaenti)
                    {
                        Aziendeenti ente = new();
                        GestioneDB.CopiaProprieta(enti.aziendeenti.aziendeenti, ente);
                        // CassaEdile is built only for bodies linked to a construction-workers'
                        // fund; for other bodies it stays unassigned.
                        if (enti.aziendeenti.casseedili != null)
                        {
                            ente.CassaEdile = new();
                            GestioneDB.CopiaProprieta(enti.aziendeenti.casseedili, ente.CassaEdile);
                            ente.CassaEdile.Contributi = new();
                            foreach (var item3 in enti.aziendeenti.casseedili.casseedilicontributi)
                            {
                                Casseedilicontributi contributi = new();
                                GestioneDB.CopiaProprieta(item3, contributi);
                                ente.CassaEdile.Contributi.Add(contributi);
                            }
                        }
                        // Integrazioni stays unassigned when a body has no supplements, so callers
                        // must handle it being absent rather than empty.
                        if (enti.aziendeenti.aziendeentiintegrazioni.Count > 0)
                        {
                            ente.Integrazioni = new();
                            foreach (var item1 in enti.aziendeenti.aziendeentiintegrazioni)
                            {
                                Aziendeentiintegrazioni integrazioni = new();
                                GestioneDB.CopiaProprieta(item1, integrazioni);
                                ente.Integrazioni.Add(integrazioni);
                            }
                        }
                        attivita.ListaEnti.Add(ente);
                    }
                    // EnteBilaterale is set only when the activity has a bilateral body.
                    if (item.entibilaterali != null)
                    {
                        attivita.EnteBilaterale = new();
                        GestioneDB.CopiaProprieta(item.entibilaterali, attivita.EnteBilaterale);
                    }
                    Listaa.Add(attivita);
                }
            }
            return Listaa;
        }
    }
}
