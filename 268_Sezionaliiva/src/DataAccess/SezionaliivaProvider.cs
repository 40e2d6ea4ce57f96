using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;

namespace Sezionaliiva.DataAccess
{
    /// <summary>
    /// Every method opens and disposes its own database context, so the rows returned are detached
    /// copies and edits reach the database only through Aggiorna.
    /// </summary>
    public class SezionaliivaProvider
    {
        /// <summary>
        /// The sections ordered by register and number; a null type reads them all, "FT" or "IP"
        /// only the cash-VAT sections of that type.
        /// </summary>
        public ObservableCollection<Model.Sezionaliiva> GetSezionaliiva(string tipofiltro)
        {
            var sezionali = new ObservableCollection<Model.Sezionaliiva>();
            using (var contesto = new LibreriaDBContext())
            {
                foreach (var itemraw in contesto.sezionaliiva.Where(x => tipofiltro == null || x.IvaCassaTipoSezionale == tipofiltro).OrderBy(x => x.RegistroIVA).ThenBy(x => x.Sezionale))
                    sezionali.Add(GestioneDB.CopiaProprieta(itemraw, new Model.Sezionaliiva()));
            }
            return sezionali;
        }

        /// <summary>
        /// The reasons whose accounting model posts to the given VAT register, ordered by
        /// description.
        /// </summary>
        public ObservableCollection<Model.Causalicontabili> GetCausali(string registro)
        {
            var causali = new ObservableCollection<Model.Causalicontabili>();
            using (var contesto = new LibreriaDBContext())
            {
                var join = contesto.causalicontabili.Join(contesto.modellicontabili, causale => causale.IdModellicontabili, modello => modello.Id, (causale, modello) => new { causale, modello })
                    .Where(x => x.modello.RegistroIVA == registro).OrderBy(x => x.causale.Descrizione).ToList();
                foreach (var itemraw in join)
                {
                    var item = GestioneDB.CopiaProprieta(itemraw.causale, new Model.Causalicontabili());
                    item.TipoModello = itemraw.modello.TipoModello;
                    causali.Add(item);
                }
            }
            return causali;
        }

        public ObservableCollection<Model.Aziendeappaltocommessa> CaricaCommesse()
        {
            using (var contesto = new LibreriaDBContext())
                return new ObservableCollection<Model.Aziendeappaltocommessa>(contesto.aziendeappaltocommessa.OrderBy(x => x.Descrizione).ToList()
                    .Select(x => GestioneDB.CopiaProprieta(x, new Model.Aziendeappaltocommessa())));
        }

        public ObservableCollection<Model.Aziendecantieri> CaricaCantieri()
        {
            using (var contesto = new LibreriaDBContext())
                return new ObservableCollection<Model.Aziendecantieri>(contesto.aziendecantieri.OrderBy(x => x.Descrizione).ToList()
                    .Select(x => GestioneDB.CopiaProprieta(x, new Model.Aziendecantieri())));
        }

        public ObservableCollection<Model.Centricosto> CaricaCentriCosto()
        {
            using (var contesto = new LibreriaDBContext())
                return new ObservableCollection<Model.Centricosto>(contesto.centricosto.OrderBy(x => x.Descrizione).ToList()
                    .Select(x => GestioneDB.CopiaProprieta(x, new Model.Centricosto())));
        }

        /// <summary>
        /// A new section (one added or duplicated) is inserted with a key of its own; any other
        /// updates its stored row, whose columns that the screen doesn't show stay as they are.
        /// </summary>
        public bool Aggiorna(Model.Sezionaliiva itemdarec, bool nuovo)
        {
            using (var contesto = new LibreriaDBContext())
            {
                var itemPerDatabase = nuovo ? new Libreria.Model.sezionaliiva() : contesto.sezionaliiva.First(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, itemPerDatabase, nuovo);
                if (nuovo)
                    contesto.sezionaliiva.Add(itemPerDatabase);
                return GestioneDB.Salvadati(contesto);
            }
        }

        public bool Cancella(Model.Sezionaliiva itemdacanc)
        {
            using (var contesto = new LibreriaDBContext())
            {
                var itemPerDatabase = contesto.sezionaliiva.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemPerDatabase != null)
                    contesto.sezionaliiva.Remove(itemPerDatabase);
                return GestioneDB.Salvadati(contesto);
            }
        }
    }
}
