/*
 * Moves technicians, their categories and their hall links between the database and the screens'
 * model objects. Each method opens its own LibreriaDBContext and disposes it, so returned objects
 * are plain models, not tracked entities, and each write ends in one GestioneDB.Salvadati call.
 * Reading technicians needs the categories first, to fill each category description. Registry data
 * goes through GestioneAnagraficaProvider, and the technician row keeps only its id.
 */
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace Tecnici.DataAccess
{
    /// <summary>
    /// Reads and writes technicians, their categories and their halls, each call with its own
    /// short-lived context.
    /// </summary>
    public class TecniciProvider
    {
        public ObservableCollection<Model.Tecnicicategorie> GetCategorie()
        {
            var lista = new ObservableCollection<Model.Tecnicicategorie>();
            using (var dc = new LibreriaDBContext())
            {
                // Categories come ordered by code, each copied field by field into a new model
                // object.
                foreach (var item in dc.tecnicicategorie.OrderBy(x => x.Codice))
                {
                    var c = new Model.Tecnicicategorie();
                    GestioneDB.CopiaProprieta(item, c);
                    lista.Add(c);
                }
            }
            return lista;
        }

        public ObservableCollection<Model.Tecnici> GetTecnici(ObservableCollection<Model.Tecnicicategorie> categorie)
        {
            var lista = new ObservableCollection<Model.Tecnici>();
            using (var dc = new LibreriaDBContext())
            {
                // The rows are fetched into a list first, so the query is finished before a
                // registry is read for each technician.
                foreach (var item in dc.tecnici.ToList())
                {
                    var t = new Model.Tecnici { Id = item.Id, Tipo = item.Tipo, Sigla = item.Sigla, NumeroCassa = item.NumeroCassa, AbilitazioniNotifiche = item.AbilitazioniNotifiche };
                    t.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    t.Descrizione = t.Anagrafica.RagionprineVane;
                    // A type matching no category in the given list leaves DescrizioneTipo null
                    // instead of failing.
                    t.DescrizioneTipo = categorie.FirstOrDefault(x => x.Id == item.Tipo)?.Descrizione;
                    lista.Add(t);
                }
            }
            // Sorting happens only after all are built, since the registry name is not a column of
            // the table.
            return new ObservableCollection<Model.Tecnici>(lista.OrderBy(x => x.Descrizione));
        }

        public bool Aggiorna(Model.Tecnici itemdarec, bool nuovo)
        {
            using (var dc = new LibreriaDBContext())
            {
                // For an existing technician, First throws if its id is no longer in the table.
                tecnici item = nuovo ? new tecnici() : dc.tecnici.First(z => z.Id == itemdarec.Id);
                // The registry is saved first; its id then links the technician.
                item.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica).Id;
                item.Tipo = itemdarec.Tipo;
                item.Sigla = itemdarec.Sigla;
                item.NumeroCassa = itemdarec.NumeroCassa;
                item.AbilitazioniNotifiche = itemdarec.AbilitazioniNotifiche;
                // Only a new row is added; an existing one is tracked by the context, so changing
                // its fields is enough.
                if (nuovo)
                    dc.tecnici.Add(item);
                return GestioneDB.Salvadati(dc);
            }
        }

        public bool Cancella(Model.Tecnici itemdacanc)
        {
            using (var dc = new LibreriaDBContext())
            {
                tecnici item = dc.tecnici.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (item != null)
                {
                    // The hall links are removed with the technician, in the same save.
                    dc.tecnicirisorse.RemoveRange(dc.tecnicirisorse.Where(x => x.IdTecnico == item.Id));
                    dc.tecnici.Remove(item);
                }
                // An id not found removes nothing, and the save still runs.
                return GestioneDB.Salvadati(dc);
            }
        }

        public bool AggiornaCategoria(Model.Tecnicicategorie itemdarec)
        {
            using (var dc = new LibreriaDBContext())
            {
                // Id 0 marks a category not yet saved, so it gets a new row.
                tecnicicategorie item = itemdarec.Id == 0 ? new tecnicicategorie() : dc.tecnicicategorie.First(z => z.Id == itemdarec.Id);
                item.Codice = itemdarec.Codice;
                item.Descrizione = itemdarec.Descrizione;
                item.Tipo = itemdarec.Tipo;
                if (itemdarec.Id == 0)
                    dc.tecnicicategorie.Add(item);
                return GestioneDB.Salvadati(dc);
            }
        }

        public bool CancellaCategoria(Model.Tecnicicategorie itemdacanc)
        {
            using (var dc = new LibreriaDBContext())
            {
                tecnicicategorie item = dc.tecnicicategorie.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (item != null)
                    dc.tecnicicategorie.Remove(item);
                return GestioneDB.Salvadati(dc);
            }
        }

        /// <summary>The restaurant halls, each marked as the technician's links say.</summary>
        public ObservableCollection<Model.TecniciRisorse> GetSaleTecnico(int idtecnico)
        {
            var lista = new ObservableCollection<Model.TecniciRisorse>();
            using (var dc = new LibreriaDBContext())
            {
                var collegate = dc.tecnicirisorse.Where(x => x.IdTecnico == idtecnico).ToList();
                // Only resources whose kind has type R are halls. The technician's links were read
                // into memory above, so each hall is matched without another query. Example: links
                // to halls 3 (default) and 5, with halls 3, 4 and 5, give 3 enabled and default, 4
                // off, and 5 enabled but not default.
                foreach (var r in dc.risorse.Where(x => x.tipologierisorse.Tipo == "R").OrderBy(x => x.Descrizione))
                {
                    var link = collegate.FirstOrDefault(x => x.IdRisorsa == r.Id);
                    lista.Add(new Model.TecniciRisorse { IdRisorsa = r.Id, Descrizione = r.Descrizione, swAbilitato = link != null, swPredefinito = link?.swPredefinito == true });
                }
            }
            return lista;
        }

        /// <summary>Replaces the technician's links with the enabled halls.</summary>
        public bool AggiornaSaleTecnico(int idtecnico, ObservableCollection<Model.TecniciRisorse> sale)
        {
            using (var dc = new LibreriaDBContext())
            {
                // Old links are deleted and the enabled halls added in one save, so a disabled
                // hall simply loses its link and its default flag.
                dc.tecnicirisorse.RemoveRange(dc.tecnicirisorse.Where(x => x.IdTecnico == idtecnico));
                foreach (var s in sale.Where(x => x.swAbilitato))
                    dc.tecnicirisorse.Add(new tecnicirisorse { IdTecnico = idtecnico, IdRisorsa = s.IdRisorsa, swPredefinito = s.swPredefinito });
                return GestioneDB.Salvadati(dc);
            }
        }
    }
}
