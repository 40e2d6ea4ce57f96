/*
 * Loads the booking module's lookup data from the shared library database into observable
 * collections of this module's own model types. The data covers resource types, rooms kept apart
 * from other resources, departments, hotel services with their department links, and discounts and
 * supplements. The constructor runs the whole load once, so a new provider is filled as soon as it
 * exists. Three short GetPrenotazioni overloads forward to longer ones, passing null for the
 * trailing filters the caller does not supply.
 */
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using Prenotazioni.Model;

namespace Prenotazioni.DataAccess
{
    public partial class PrenotazioniProvider
    {
        /// <summary>
        /// Every resource type row, copied with no filtering, in the order the context returns
        /// them.
        /// </summary>
        private ObservableCollection<Tipologierisorse> listatipologie = new ObservableCollection<Tipologierisorse>();
        /// <summary>
        /// Resources whose joined type has Tipo "C"; filled together with listarisorse, so each
        /// joined resource lands in exactly one of the two.
        /// </summary>
        private ObservableCollection<Risorse> listacamere = new ObservableCollection<Risorse>();
        /// <summary>
        /// Every joined resource whose type's Tipo is anything other than "C", including a null
        /// Tipo.
        /// </summary>
        private ObservableCollection<Risorse> listarisorse = new ObservableCollection<Risorse>();
        /// <summary>
        /// Hotel services after the drop rule in CaricaDati; each entry carries its own Reparti
        /// collection.
        /// </summary>
        private ObservableCollection<Servizi> listaservizi = new ObservableCollection<Servizi>();
        private ObservableCollection<Reparti> listareparti = new ObservableCollection<Reparti>();
        /// <summary>
        /// Discount and supplement rows, copied with no filtering.
        /// </summary>
        private ObservableCollection<Scontisupplementi> listasconti = new ObservableCollection<Scontisupplementi>();

        /// <summary>
        /// Construction does database work. CaricaDati opens five separate contexts in turn, and
        /// any failure in them surfaces from this constructor.
        /// </summary>
        public PrenotazioniProvider()
        {
            CaricaDati();
        }

        /// <summary>
        /// Each block opens bridator own short-lived context and clears bridator target list first, so
        /// calling this again reloads every list instead of appending duplicates.
        /// </summary>
        private void CaricaDati()
        {
            listatipologie.Clear();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var record in ctx.tipologierisorse)
                {
                    var riga = new Tipologierisorse();
                    // CopiaProprieta is handed the database record and a new model object; the
                    // filled model object, not the record, is what the list keeps.
                    GestioneDB.CopiaProprieta<Libreria.Model.tipologierisorse, Prenotazioni.Model.Tipologierisorse>(record, riga);
                    listatipologie.Add(riga);
                }
            }

            // Both lists are cleared together because the single loop below splits one query's
            // rows between them.
            listacamere.Clear();
            listarisorse.Clear();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // This is an inner join, so a resource whose IdTipologieRisorse matches no type
                // row is left out of both lists entirely.
                var listavendutori = (from Trisorse in ctx.risorse
                                      join Ttipolrisorse in ctx.tipologierisorse on Trisorse.IdTipologieRisorse equals Ttipolrisorse.Id
                                      select new { risorse = Trisorse, tipologierisorse = Ttipolrisorse });
                foreach (var record in listavendutori)
                {
                    var riga = new Risorse();
                    GestioneDB.CopiaProprieta<Libreria.Model.risorse, Prenotazioni.Model.Risorse>(record.risorse, riga);
                    // For example, a resource whose type has Tipo "C" goes to listacamere, while
                    // Tipo "S" or null goes to listarisorse. The comparison is exact and
                    // case-sensitive, so "c" counts as a non-room.
                    if (record.tipologierisorse.Tipo == "C")
                        listacamere.Add(riga);
                    else
                        listarisorse.Add(riga);
                }
            }

            listareparti.Clear();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var record in ctx.reparti)
                {
                    var riga = new Reparti();
                    GestioneDB.CopiaProprieta<Libreria.Model.reparti, Prenotazioni.Model.Reparti>(record, riga);
                    listareparti.Add(riga);
                }
            }

            listaservizi.Clear();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only articles with a non-null htlTipoServizio count as hotel services; for each,
                // bridator department links and the number of booking charges that use it are fetched
                // in the same projection.
                var artlist = ctx.articoli.Where(Tart => Tart.htlTipoServizio != null);
                // ToList runs the query here, inside the using block, so the nested lists and
                // counts are ready before the context is disposed.
                var listax = artlist.Select(Tart => new
                {
                    articolo = Tart,
                    servizireparti = ctx.servizireparti.Where(z => (z.IdServizio == Tart.Id)).ToList(), 
                    venduto = ctx.prenotazioniaddebiti.Where(z => (z.IdServizio == Tart.Id)).Count(),
                }).ToList();
                foreach (var item in listax)
                {
                    var riga = new Servizi();
                    GestioneDB.CopiaProprieta<Libreria.Model.articoli, Prenotazioni.Model.Servizi>(item.articolo, riga);
                    // Reparti is created for every service, so it is empty rather than null when
                    // the service has no department links.
                    riga.Reparti = new ObservableCollection<Servizireparti>();
                    if (item.servizireparti != null)
                    {
                        // Each link row is copied into this module's Servizireparti type before
                        // being attached to its service.
                        foreach (var subitem in item.servizireparti)
                        {
                            var subriga = new Prenotazioni.Model.Servizireparti();
                            GestioneDB.CopiaProprieta<Libreria.Model.servizireparti, Prenotazioni.Model.Servizireparti>(subitem, subriga);
                            riga.Reparti.Add(subriga);
                        }
                    }

                    // A service is dropped only when all three hold: it has no department links,
                    // bridator htlTipoServizio is "A", and no booking charge references it. Any service
                    // already charged, or of another type, is kept even without departments.
                    if ((((item.servizireparti == null || item.servizireparti.Count() == 0) &&
                        item.articolo.htlTipoServizio == "A")) && item.venduto == 0)
                        continue;
                    // For example, a type "A" service with no links and a venduto of 2 is still
                    // added here, whereas the same service with a venduto of 0 was skipped just
                    // above.
                    listaservizi.Add(riga);
                }
            }

            listasconti.Clear();
            using (var ctx = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var record in ctx.scontisupplementi)
                {
                    var riga = new Scontisupplementi();
                    GestioneDB.CopiaProprieta<Libreria.Model.scontisupplementi, Prenotazioni.Model.Scontisupplementi>(record, riga);
                    listasconti.Add(riga);
                }
            }
        }

        /// <summary>
        /// Forwards to the overload that adds tipologiafiltro, risorsafiltro and two more trailing
        /// parameters, all passed as null.
        /// </summary>
        internal ObservableCollection<Prenotazioni.Model.Prenotazioni> GetPrenotazioni(DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string DescrizioneFiltro, Clifor CliforFiltro, Anagrafica ReferenteFiltro, Canali MercatoFiltro, Canali CanaleFiltro, ObservableCollection<Tabelle> ListaStatoFiltro, int? IdStrutturaRicettivaFiltro, bool swCamereDaAssegnare, string VoucherFiltro, bool swSoloDateArrivo, bool swSoloScadute, bool swSoloGruppi) => GetPrenotazioni(DataInizioFiltro, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, null, null, null, null);
        /// <summary>
        /// The same forwarding as above, but the caller's resource-type filter is kept and only the
        /// last three parameters are null.
        /// </summary>
        internal ObservableCollection<Prenotazioni.Model.Prenotazioni> GetPrenotazioni(DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string DescrizioneFiltro, Clifor CliforFiltro, Anagrafica ReferenteFiltro, Canali MercatoFiltro, Canali CanaleFiltro, ObservableCollection<Tabelle> ListaStatoFiltro, int? IdStrutturaRicettivaFiltro, bool swCamereDaAssegnare, string VoucherFiltro, bool swSoloDateArrivo, bool swSoloScadute, bool swSoloGruppi, Tipologierisorse tipologiafiltro) => GetPrenotazioni(DataInizioFiltro, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, tipologiafiltro, null, null, null);
        /// <summary>
        /// Keeps both the type and resource filters and passes null only for the two final
        /// parameters.
        /// </summary>
        internal ObservableCollection<Prenotazioni.Model.Prenotazioni> GetPrenotazioni(DateTime? DataInizioFiltro, DateTime? DataFineFiltro, string DescrizioneFiltro, Clifor CliforFiltro, Anagrafica ReferenteFiltro, Canali MercatoFiltro, Canali CanaleFiltro, ObservableCollection<Tabelle> ListaStatoFiltro, int? IdStrutturaRicettivaFiltro, bool swCamereDaAssegnare, string VoucherFiltro, bool swSoloDateArrivo, bool swSoloScadute, bool swSoloGruppi, Tipologierisorse tipologiafiltro, Risorse risorsafiltro) => GetPrenotazioni(DataInizioFiltro, DataFineFiltro, DescrizioneFiltro, CliforFiltro, ReferenteFiltro, MercatoFiltro, CanaleFiltro, ListaStatoFiltro, IdStrutturaRicettivaFiltro, swCamereDaAssegnare, VoucherFiltro, swSoloDateArrivo, swSoloScadute, swSoloGruppi, tipologiafiltro, risorsafiltro, null, null);
    }
}
