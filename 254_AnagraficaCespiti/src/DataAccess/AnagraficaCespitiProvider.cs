/*
 * Reads and writes the fixed-asset data through LibreriaDBContext, and each method opens its own
 * context with a using declaration that is disposed when the method ends, so calls share no
 * context. Readers run their query with ToList, pass each row through GestioneDB.CopiaProprieta
 * into a new model object, and return ObservableCollections. Parent rows get their child lists
 * filled the same way. Writers insert when the model's Id is 0 and update otherwise, and report
 * the bool from GestioneDB.Salvadati. Activities, contracts and sites are limited to
 * InfoGlobali.IdAziendaCorrente.
 */
using AnagraficaCespiti.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;

namespace AnagraficaCespiti.DataAccess
{
    /// <summary>
    /// Fornitore dei dati per l'anagrafica cespiti: attività, gruppi, voci, raccordi, cespiti e
    /// movimenti della società corrente.
    /// </summary>
    public class AnagraficaCespitiProvider
    {
        /// <summary>
        /// The current company's activities, by code, each with its fiscal years.
        /// </summary>
        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            // Activities are loaded with their annual-data rows by Include and filtered on
            // InfoGlobali.IdAziendaCorrente as read when the query runs. ToList ends the query
            // before the mapping, so CopiaProprieta runs in memory on rows already loaded.
            ObservableCollection<Aziendeattivita> risultato = new ObservableCollection<Aziendeattivita>();
            using LibreriaDBContext ctx = new LibreriaDBContext();
            foreach (var x in ctx.aziendeattivita.Include(t => t.aziendeattivitadatiannuali).Where(t => t.IdAziende == InfoGlobali.IdAziendaCorrente).OrderBy(t => t.Codice).ToList())
            {
                Aziendeattivita attivita = GestioneDB.CopiaProprieta(x, new Aziendeattivita());
                // The years keep the order in which the child rows were loaded, because no sort is
                // applied to them, unlike the movements in the asset reader.
                attivita.ListaEsercizi = new ObservableCollection<Aziendeattivitadatiannuali>(x.aziendeattivitadatiannuali.Select(y => GestioneDB.CopiaProprieta(y, new Aziendeattivitadatiannuali())));
                risultato.Add(attivita);
            }
            return risultato;
        }

        public ObservableCollection<Cespitigruppi> LeggiCespitiGruppi()
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Every group row is returned, with no company filter and no sort.
            return new ObservableCollection<Cespitigruppi>(ctx.cespitigruppi.ToList().Select(x => GestioneDB.CopiaProprieta(x, new Cespitigruppi())));
        }

        /// <summary>
        /// The assets of the activity, by code, each with its movements in date order.
        /// </summary>
        public ObservableCollection<Cespitianagrafica> LeggiCespitiGruppi(int idattivita)
        {
            ObservableCollection<Cespitianagrafica> risultato = new ObservableCollection<Cespitianagrafica>();
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Assets are filtered by activity id and sorted by CodiceCespite; an idattivita that
            // matches no row just yields an empty collection.
            foreach (var x in ctx.cespitianagrafica.Include(c => c.cespitimovimenti).Where(c => c.IdAttivita == idattivita).OrderBy(c => c.CodiceCespite).ToList())
            {
                Cespitianagrafica cespite = GestioneDB.CopiaProprieta(x, new Cespitianagrafica());
                // ThenBy Id breaks ties between movements of the same date: two on one day with
                // Ids 12 and 9 come out as 9 then 12, the same order LeggiCespitiMovimenti gives.
                cespite.ListaMovimenti = new ObservableCollection<Cespitimovimenti>(x.cespitimovimenti.OrderBy(m => m.DataMovimento).ThenBy(m => m.Id).Select(m => GestioneDB.CopiaProprieta(m, new Cespitimovimenti())));
                risultato.Add(cespite);
            }
            return risultato;
        }

        /// <summary>
        /// Every depreciation item with its coefficients.
        /// </summary>
        public ObservableCollection<Cespitivoci> LeggiCespitiVoci()
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // All coefficients are read in one query and matched to their item in memory, so the
            // method runs two queries however many items there are; an item with no coefficient
            // gets an empty list.
            var coefficienti = ctx.cespiticoefficienti.ToList();
            ObservableCollection<Cespitivoci> risultato = new ObservableCollection<Cespitivoci>();
            foreach (var x in ctx.cespitivoci.ToList())
            {
                Cespitivoci voce = GestioneDB.CopiaProprieta(x, new Cespitivoci());
                voce.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>(coefficienti.Where(c => c.IdVoce == x.Id).Select(c => GestioneDB.CopiaProprieta(c, new Cespiticoefficienti())));
                risultato.Add(voce);
            }
            return risultato;
        }

        public ObservableCollection<Cespitiraccordi> LeggiCespitiRaccordi()
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            return new ObservableCollection<Cespitiraccordi>(ctx.cespitiraccordi.ToList().Select(x => GestioneDB.CopiaProprieta(x, new Cespitiraccordi())));
        }

        /// <summary>
        /// The contracts of the current company's tenders.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // The company filter goes through the contract's tender (aziendeappalto.IdAzienda), so
            // only contracts whose tender belongs to the current company are returned.
            return new ObservableCollection<Aziendeappaltocommessa>(ctx.aziendeappaltocommessa.Where(c => c.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente).ToList()
                .Select(x => GestioneDB.CopiaProprieta(x, new Aziendeappaltocommessa())));
        }

        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            return new ObservableCollection<Aziendecantieri>(ctx.aziendecantieri.Where(c => c.IdAzienda == InfoGlobali.IdAziendaCorrente).ToList()
                .Select(x => GestioneDB.CopiaProprieta(x, new Aziendecantieri())));
        }

        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Cost centres, like groups and reconciliations, are read in full with no company
            // filter.
            return new ObservableCollection<Centricosto>(ctx.centricosto.ToList().Select(x => GestioneDB.CopiaProprieta(x, new Centricosto())));
        }

        /// <summary>
        /// Inserts (Id 0) or updates the asset; the stored Id goes back into it.
        /// </summary>
        public bool AggiornaCespite(Cespitianagrafica cespite)
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Id 0 selects a new entity; any other Id is looked up, and if no row has it the
            // method returns false having written nothing.
            Libreria.Model.cespitianagrafica entity = cespite.Id == 0 ? new Libreria.Model.cespitianagrafica() : ctx.cespitianagrafica.FirstOrDefault(x => x.Id == cespite.Id);
            if (entity == null) return false;
            GestioneDB.CopiaProprieta(cespite, entity);
            // The Id test comes before Id is written back, so only a new entity is added; an
            // existing one was loaded by this same context and is saved as an update.
            if (cespite.Id == 0) ctx.cespitianagrafica.Add(entity);
            if (!GestioneDB.Salvadati(ctx)) return false;
            // The Id is written back only after a successful save: if Salvadati fails the model
            // keeps Id 0 and a later call inserts again.
            cespite.Id = entity.Id;
            return true;
        }

        /// <summary>
        /// Deletes the asset together with its movements.
        /// </summary>
        public bool CancellaCespite(Cespitianagrafica cespite)
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Include loads the movements so RemoveRange can delete them in the same save as the
            // asset; a missing asset returns false and removes nothing.
            var entity = ctx.cespitianagrafica.Include(c => c.cespitimovimenti).FirstOrDefault(x => x.Id == cespite.Id);
            if (entity == null) return false;
            ctx.cespitimovimenti.RemoveRange(entity.cespitimovimenti);
            ctx.cespitianagrafica.Remove(entity);
            return GestioneDB.Salvadati(ctx);
        }

        public ObservableCollection<Cespitimovimenti> LeggiCespitiMovimenti(int idcespite)
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            return new ObservableCollection<Cespitimovimenti>(ctx.cespitimovimenti.Where(x => x.IdCespite == idcespite).OrderBy(x => x.DataMovimento).ThenBy(x => x.Id).ToList()
                .Select(x => GestioneDB.CopiaProprieta(x, new Cespitimovimenti())));
        }

        /// <summary>
        /// Inserts (Id 0) or updates the movement; the stored Id goes back into it.
        /// </summary>
        public bool AggiornaCespiteMovimento(Cespitimovimenti movimento)
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Same insert-or-update steps as AggiornaCespite, applied to a single movement.
            Libreria.Model.cespitimovimenti entity = movimento.Id == 0 ? new Libreria.Model.cespitimovimenti() : ctx.cespitimovimenti.FirstOrDefault(x => x.Id == movimento.Id);
            if (entity == null) return false;
            GestioneDB.CopiaProprieta(movimento, entity);
            if (movimento.Id == 0) ctx.cespitimovimenti.Add(entity);
            if (!GestioneDB.Salvadati(ctx)) return false;
            movimento.Id = entity.Id;
            return true;
        }

        public bool CancellaCespiteMovimento(Cespitimovimenti movimento)
        {
            using LibreriaDBContext ctx = new LibreriaDBContext();
            // Only this movement row is removed; the asset and its other movements are left as
            // they are.
            var entity = ctx.cespitimovimenti.FirstOrDefault(x => x.Id == movimento.Id);
            if (entity == null) return false;
            ctx.cespitimovimenti.Remove(entity);
            return GestioneDB.Salvadati(ctx);
        }
    }
}
