/*
 * Loads the lookup data for a charge-point statistics screen from the database and copies each row
 * into model objects held in ObservableCollections. Each method opens its own short-lived
 * LibreriaDBContext and disposes it before returning. Merchandise groups are read only once, in
 * the constructor, and kept in a field. CaricaGruppiMerceologici returns that cached list, and the
 * recursive helper walks it without querying again. The other loaders query on every call and can
 * be called in any order.
 */
using GestionePuntiAddebitoStatistiche.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;

namespace GestionePuntiAddebitoStatistiche.DataAccess
{
    public class GestionePuntiAddebitoStatisticheProvider
    {
        /// <summary>
        /// Cached merchandise groups, sorted by description. IdTabella holds the parent group id,
        /// or 0 for a top-level group. Selezionato holds the swFood flag.
        /// </summary>
        private ObservableCollection<Tabelle> listagruppimerceologici = new ObservableCollection<Tabelle>();

        public GestionePuntiAddebitoStatisticheProvider()
        {
            using (LibreriaDBContext TEST = new LibreriaDBContext())
            {
                foreach (Libreria.Model.gruppimerce TACon in TEST.gruppimerce.OrderBy(z => z.Descrizione))
                {
                    Tabelle gruppomerceologico = new Tabelle();
                    gruppomerceologico.Id = TACon.Id;
                    gruppomerceologico.Descrizione = TACon.Descrizione;
                    gruppomerceologico.Selezionato = false;
                    // A null swFood counts as false, so only an explicit true marks the group.
                    if (TACon.swFood.GetValueOrDefault())
                        gruppomerceologico.Selezionato = true;
                    gruppomerceologico.IdTabella = 0;
                    // A null or zero IdParent leaves IdTabella at 0, which makes the group a root
                    // for CaricaIdGruppoMerceologico.
                    if (!FunzioniNumeriche.IsNullOrZero(TACon.IdParent))
                        gruppomerceologico.IdTabella = (int)TACon.IdParent!;
                    listagruppimerceologici.Add(gruppomerceologico);
                }
            }
        }

        public DateTime CaricaDataLavoro()
        {
            // Falls back to the current date and time when obvitix has no rows. Only the first row
            // returned is used.
            DateTime datalavoro = DateTime.Now;
            using (LibreriaDBContext TEST = new LibreriaDBContext())
            {
                Libreria.Model.obvitix? obvitix = TEST.obvitix.FirstOrDefault();
                if (obvitix != null)
                    datalavoro = obvitix.DataLavoro;
            }
            return datalavoro;
        }

        public ObservableCollection<Strutturericettive> CaricaStruttureRicettive()
        {
            ObservableCollection<Strutturericettive> list = new();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // These are left joins. A structure with no matching company is still listed, and
                // its codes stay unset. A company with several activity rows gives one entry per
                // activity, so the same structure can appear more than once.
                var q = from TSR in DNROC.strutturericettive
                        from Taziende in DNROC.aziende.Where(z => z.Id == TSR.IdAzienda).DefaultIfEmpty()
                        from Taziendeatt in DNROC.aziendeattivita.Where(z => z.IdAziende == Taziende.Id).DefaultIfEmpty()
                        select new { struttura = TSR, aziende = Taziende, aziendeattivita = Taziendeatt };

                foreach (var vq in q.ToList())
                {
                    Strutturericettive TACon = new Strutturericettive();
                    // The base fields come from the structure entity, and the company and activity
                    // codes are added on top.
                    GestioneDB.CopiaProprieta(vq.struttura, TACon);
                    if (vq.aziende != null)
                        TACon.CodiceAzienda = vq.aziende.Codice;
                    if (vq.aziendeattivita != null)
                        TACon.CodiceAttivita = vq.aziendeattivita.Codice;
                    list.Add(TACon);
                }
            }
            return list;
        }

        public ObservableCollection<Risorse> CaricaRisorse(int idstrutturaricettiva)
        {
            ObservableCollection<Risorse> list = new();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The inner join keeps only resources of the given structure whose type has Tipo
                // "R". Each result also carries the charge points that reference that resource.
                var q = DNROC.risorse.Join(DNROC.tipologierisorse,
                        Trisorse => Trisorse.IdTipologieRisorse,
                        TTipol => TTipol.Id,
                        (Trisorse, TTipol) => new { Trisorse, TTipol }).Where(TA => TA.Trisorse.IdStrutturaRicettiva == idstrutturaricettiva && TA.TTipol.Tipo == "R").
                        Select(TA => new
                        {
                            risorse = TA.Trisorse,
                            puntiaddebito = DNROC.puntiaddebito.Where(z => z.IdRisorse == TA.Trisorse.Id).ToList()
                        }).ToList();

                foreach (var k in q)
                {
                    // Resources with no charge points are left out, so the list holds only
                    // resources that can be charged to.
                    if (k.puntiaddebito.Count() > 0)
                    {
                        Risorse TACon = new Risorse();
                        GestioneDB.CopiaProprieta(k.risorse, TACon);
                        list.Add(TACon);
                    }
                }
            }
            return list;
        }

        public ObservableCollection<Servizi> CaricaServizi()
        {
            ObservableCollection<Servizi> TACon = new ObservableCollection<Servizi>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // This is an inner join on IdServizio. An article linked to two departments is
                // added twice, and an article with no department link is left out.
                var q1 = from TA in DNROC.articoli
                         join TS in DNROC.servizireparti
                         on TA.Id equals TS.IdServizio
                         orderby TA.Descrizione
                         select new { TA, TS };

                foreach (var vq1 in q1.ToList())
                    TACon.Add(new Servizi { Id = vq1.TA.Id, Codice = vq1.TA.Codice, Descrizione = vq1.TA.Descrizione, IdGrupppoMerceologico = vq1.TA.IdGruppoMerce });
            }
            return TACon;
        }

        public ObservableCollection<Tabelle> CaricaReparti()
        {
            ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                foreach (Libreria.Model.reparti TAReparti in DNROC.reparti.OrderBy(z => z.Descrizione))
                {
                    Tabelle TArep = new Tabelle();
                    TArep.Id = TAReparti.Id;
                    TArep.Descrizione = TAReparti.Descrizione;
                    list.Add(TArep);
                }
            }
            return list;
        }

        public ObservableCollection<Tabelle> CaricaCanali()
        {
            ObservableCollection<Tabelle> list = new ObservableCollection<Tabelle>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Only channels with Tipo "R" are kept. No ordering is applied, unlike the
                // departments and groups.
                foreach (Libreria.Model.canali TAcan in DNROC.canali.Where(z => z.Tipo == "R"))
                {
                    Tabelle TAcanali = new Tabelle();
                    TAcanali.Id = TAcan.Id;
                    TAcanali.Descrizione = TAcan.Descrizione;
                    list.Add(TAcanali);
                }
            }
            return list;
        }

        public ObservableCollection<Tabelle> CaricaGruppiMerceologici()
        {
            // Each call returns the same instance, so a change made by one caller is seen by every
            // later caller and by CaricaIdGruppoMerceologico.
            return listagruppimerceologici;
        }

        public ObservableCollection<Puntiaddebito> CaricaPuntiAddebito()
        {
            // Loading is delegated to the generic loader, which is given the model type and the
            // entity type.
            return GestioneDB.CaricaDati<Puntiaddebito, Libreria.Model.puntiaddebito>();
        }

        /// <summary>
        /// Adds the ids of all descendants of the given group to lista, depth first, but not the
        /// group itself. For example, if group 1 has children 2 and 3 and group 2 has child 4, then
        /// a call with 1 adds 2, 4, 3. The parent links must contain no cycle, or the recursion
        /// never ends.
        /// </summary>
        private void CaricaIdGruppoMerceologico(List<int> lista, int idgruppomerceologico)
        {
            foreach (Tabelle TACon in listagruppimerceologici.Where(z => z.IdTabella == idgruppomerceologico))
            {
                lista.Add(TACon.Id);
                CaricaIdGruppoMerceologico(lista, TACon.Id);
            }
        }

    }
}
