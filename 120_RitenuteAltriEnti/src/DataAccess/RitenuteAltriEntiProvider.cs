/*
 * Loads F24 codes and bodies with their contributions into in-memory ObservableCollections, and
 * writes single bodies or contributions back to the database. CaricaDati fills both caches from
 * two separate contexts. Reads are answered from those caches. Each write opens its own
 * short-lived LibreriaDBContext and reports success through GestioneDB.Salvadati. Writes never
 * touch the caches, so saved changes appear only after GetEnti reloads.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using RitenuteAltriEnti.Model;
using System.Collections.ObjectModel;
using System.Linq;


namespace RitenuteAltriEnti.DataAccess
{
    public class RitenuteAltriEntiProvider
    {
        /// <summary>
        /// Cached bodies, each holding its own copied Contributi list; CaricaDati replaces this
        /// collection on every load.
        /// </summary>
        private ObservableCollection<Ritenuteenti> ritenuteenti;
        /// <summary>
        /// Cached F24 codes, holding only code and description.
        /// </summary>
        private ObservableCollection<Tabf24> tabf24;

        /// <summary>
        /// Construction queries both databases at once, so the getters have data straight away.
        /// </summary>
        public RitenuteAltriEntiProvider()
        {
            CaricaDati();
        }

        /// <summary>
        /// New collections are built rather than cleared, so a collection handed out earlier keeps
        /// its old contents after a reload.
        /// </summary>
        private void CaricaDati()
        {
            ritenuteenti = new ObservableCollection<Ritenuteenti>();
            tabf24 = new ObservableCollection<Tabf24>();

            using (LibreriaFilesContext _context = new())
            {
                // Only rows whose Tipo equals 1248 are taken.
                foreach (tabf24 t in _context.tabf24.Where(x => x.Tipo == 1248))
                {
                    tabf24.Add(new Tabf24 { Codice = t.Codice, Descrizione = t.Descrizione });
                }
            }

            using (LibreriaDBContext _context = new())
            {

                // Projecting each body together with bridator contributions brings both back from a
                // single query.
                foreach (var ent in _context.ritenuteenti.Select(ritenuteenti => new { ritenuteenti, ritenutecontributi = ritenuteenti.ritenutecontributi }))
                {
                    // Entities are copied into detached model objects, so later edits to them are
                    // not tracked by the disposed context.
                    Ritenuteenti es = new();
                    GestioneDB.CopiaProprieta(ent.ritenuteenti, es);
                    es.Contributi = new ObservableCollection<Ritenutecontributi>();
                    // Newest Decorrenza first: with two contributions, the later-dated one sits at
                    // index 0.
                    foreach (var q in ent.ritenutecontributi.OrderByDescending(x => x.Decorrenza))
                    {
                        Ritenutecontributi cont = new();
                        GestioneDB.CopiaProprieta(q, cont);
                        es.Contributi.Add(cont);
                    }
                    ritenuteenti.Add(es);
                }

            }
        }

        public ObservableCollection<Tabf24> GetCodiciF24()
        {
            return tabf24;
        }

        /// <summary>
        /// Looks up only the cache from the last load, so a body saved since then is not found and
        /// null comes back.
        /// </summary>
        public Ritenuteenti GetRitenuteEnte(int Idente)
        {
            var ris = ritenuteenti.FirstOrDefault(x => x.Id == Idente);
            if (ris == null)
                return null;
            return ris;
        }

        /// <summary>
        /// Update or insert. If no row has ente.Id (for example Id 0), a new entity is added and
        /// every property is copied onto it before saving.
        /// </summary>
        public bool AggiornaEnte(Ritenuteenti ente)
        {
            using (LibreriaDBContext _context = new())
            {
                ritenuteenti _ente = _context.ritenuteenti.FirstOrDefault(x => x.Id == ente.Id);

                if (_ente == null)
                {
                    _ente = new ritenuteenti();
                    _context.Add(_ente);
                }
                GestioneDB.CopiaProprieta(ente, _ente);

                return GestioneDB.Salvadati(_context);
            }
        }

        /// <summary>
        /// If no body has ente.Id, nothing is removed, but Salvadati is still called and its result
        /// returned.
        /// </summary>
        public bool CancellaEnte(Ritenuteenti ente)
        {
            using (LibreriaDBContext _context = new())
            {
                var q = _context.ritenuteenti.Where(ritenuteenti => ritenuteenti.Id == ente.Id)
                        .Select(ritenuteenti => new
                        {
                            ritenuteenti,
                            ritenutecontributi = ritenuteenti.ritenutecontributi
                        }).FirstOrDefault();

                if (q != null)
                {
                    // Copying the contributions first means removals inside the loop do not change
                    // the collection being enumerated.
                    var elenco = new ObservableCollection<ritenutecontributi>(q.ritenutecontributi);
                    foreach (ritenutecontributi contr in elenco)
                    {
                        var _contr = _context.ritenutecontributi.FirstOrDefault(x => x.Id == contr.Id);
                        _context.Remove(contr);
                    }

                    // The body is removed after bridator contributions, and both deletions go out in
                    // one save.
                    _context.Remove(q.ritenuteenti);
                }

                return GestioneDB.Salvadati(_context);
            }
        }


        /// <summary>
        /// A new contribution is refused if its body already has one with the same Decorrenza: a
        /// count of 1 shows the message, returns false and saves nothing.
        /// </summary>
        public bool AggiornaContributi(Ritenutecontributi contributo)
        {
            using (LibreriaDBContext _context = new())
            {
                ritenutecontributi _cont = _context.ritenutecontributi.FirstOrDefault(x => x.Id == contributo.Id);
                if (_cont == null)
                {
                    _cont = new ritenutecontributi();
                    _context.Add(_cont);
                }

                int count = 0;
                // The duplicate check runs only when inserting a new row; an existing contribution
                // is saved without checking bridator start date against the others.
                if (_cont.Id == 0)
                    count = _context.ritenutecontributi.Count(x => x.IdEnte == contributo.IdEnte && x.Decorrenza == contributo.Decorrenza);

                if (count == 0)
                {

                    GestioneDB.CopiaProprieta(contributo, _cont);

                    // Links the contribution to its parent body by IdEnte; if no such body exists,
                    // the link is null.
                    _cont.ritenuteenti = _context.ritenuteenti.FirstOrDefault(x => x.Id == contributo.IdEnte);

                    return GestioneDB.Salvadati(_context);

                }
                else
                {
                    System.Windows.MessageBox.Show("Contributi già presenti per la decorrenza inputata");
                    return false;
                }
            }
        }

        /// <summary>
        /// Returns false without saving when the Id is not in the database.
        /// </summary>
        public bool CancellaContributo(Ritenutecontributi contributo)
        {
            using (LibreriaDBContext _context = new())
            {
                ritenutecontributi q = _context.ritenutecontributi.FirstOrDefault(x => x.Id == contributo.Id);

                if (q == null)
                    return false;

                _context.Remove(q);
                return GestioneDB.Salvadati(_context);
            }
        }

        /// <summary>
        /// Reloads both caches from the database on every call, so this is how saved edits become
        /// visible.
        /// </summary>
        internal ObservableCollection<Ritenuteenti> GetEnti()
        {
            CaricaDati();
            return ritenuteenti;
        }
    }
}
