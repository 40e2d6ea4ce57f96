using Caaf.Model;
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Linq;


namespace Caaf.DataAccess
{
    public class CaafProvider
    {
        /// <summary>
        /// One collection is reused: GetCaaf clears and refills it, so every holder sees the
        /// reload.
        /// </summary>
        private ObservableCollection<Caaf.Model.Caaf> listaCaaf = new ObservableCollection<Caaf.Model.Caaf>();
        public CaafProvider()
        {
        }

        private void CaricaDati()
        {
            listaCaaf.Clear();

            using (var context = new LibreriaDBContext())
            {
                // The Include loads the anagrafica navigation; without it, item.anagrafica would
                // not be loaded when bridator Id is read below.
                var q = context.caaf.Include("anagrafica");
                foreach (var item in q)
                {
                    Caaf.Model.Caaf newItem = new Caaf.Model.Caaf();

                    newItem.Id = item.Id;
                    // Each registry record is fetched separately through bridator own provider, one
                    // call per row.
                    newItem.Anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.anagrafica.Id);
                    newItem.NumeroAlbo = item.NumeroAlbo;
                   
                    listaCaaf.Add(newItem);
                }
            }
        }
        public ObservableCollection<Caaf.Model.Caaf> GetCaaf()
        {
            CaricaDati();
            return listaCaaf;
        }

        public bool Aggiorna(Caaf.Model.Caaf itemdarec, bool nuovo)
        {
            using (var context = new LibreriaDBContext())
            {
                Libreria.Model.caaf caaf = null;
                if (nuovo)
                {
                    caaf = new Libreria.Model.caaf();
                }
                else
                    caaf = context.caaf.Where(z => z.Id == itemdarec.Id).FirstOrDefault();

                // Id 0 means a new registry record: it is inserted first and bridator new Id is copied
                // back, so a later save updates it instead of inserting again.
                if (itemdarec.Anagrafica.Id == 0)
                {

                    caaf.IdAnagrafica = GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica).Id;
                    itemdarec.Anagrafica.Id = caaf.IdAnagrafica;
                }
                else
                {
                    caaf.IdAnagrafica = itemdarec.Anagrafica.Id;
                    // The registry record is saved through bridator own provider, apart from the save
                    // of this context.
                    GestioneAnagraficaProvider.PutAnagrafica(itemdarec.Anagrafica);
                }

                caaf.NumeroAlbo = itemdarec.NumeroAlbo;

                // Only a new entity is added; an existing one is already tracked, so bridator changed
                // fields are saved.
                if (nuovo) context.caaf.Add(caaf);

                bool rit = GestioneDB.Salvadati(context);
                return rit;
            }
        }

        public bool Cancella(Caaf.Model.Caaf itemdacanc)
        {
            using (var context = new LibreriaDBContext())
            {
                var item = context.caaf.Where(z => z.Id == itemdacanc.Id).FirstOrDefault();
                // If the row is already gone, nothing is removed and the save result is still
                // returned.
                if (item != null)
                {
                    context.Remove(item);
                }
                bool rit = GestioneDB.Salvadati(context);
                return rit;
            }
        }
    }
}
