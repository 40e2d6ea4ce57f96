/*
 * Loads every tababi and tababicab row through LibreriaFilesContext into two observable
 * collections at construction, and hands those same collections to callers, so items they add or
 * edit are shared with the provider. Writes go one row at a time: each upsert opens its own
 * context, finds the row by key, copies values across and saves, and the cached lists are not
 * reloaded afterwards.
 */
using System.Collections.ObjectModel;
using System.Linq;
using Banche.Model;
using LibModel = Libreria.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using System.Windows;
using Libreria;

namespace Banche.DataAccess
{
    public class BancheProvider
    {
        /// <summary>
        /// Bank cache; GetBanche returns this very instance, so callers change it directly.
        /// </summary>
        ObservableCollection<Model.Banche> listaBanche = new ObservableCollection<Model.Banche>();
        ObservableCollection<Model.Filiali> listaFiliali = new ObservableCollection<Model.Filiali>();

        public BancheProvider()
        {
            CaricaDati();
        }

        /// <summary>
        /// Clears and refills both caches, each from its own short-lived context; ToList reads
        /// every row before that context is disposed.
        /// </summary>
        private void CaricaDati()
        {
            listaBanche.Clear();
            using (var context = new LibreriaFilesContext())
            {
                foreach (LibModel.tababi db in context.tababi.ToList())
                {
                    var rec = new Model.Banche();
                    rec.Abi = db.Abi;
                    rec.Descrizione = db.Descrizione;
                    rec.Stato = db.Stato;
                    rec.Sostituto = db.Sostituto;
                    listaBanche.Add(rec);
                }
            }
            listaFiliali.Clear();
            using (var context = new LibreriaFilesContext())
            {
                foreach (LibModel.tababicab db in context.tababicab.ToList())
                {
                    var rec = new Model.Filiali();
                    rec.Id = db.Id;
                    rec.Abi = db.Abi;
                    rec.Cab = db.Cab;
                    rec.Filiale = db.Filiale;
                    rec.Indirizzo = db.Indirizzo;
                    rec.Localita = db.Localita;
                    rec.Provincia = db.Provincia;
                    rec.Cap = db.Cap;
                    rec.Stato = db.Stato;
                    listaFiliali.Add(rec);
                }
            }

        }

        public ObservableCollection<Model.Banche> GetBanche()
        {
            return listaBanche;
        }

        public ObservableCollection<Filiali> GetFiliali(Model.Banche banca)
        {
            // Builds a new collection of the branches whose ABI matches the bank, e.g. ABI 1234
            // yields only branches with Abi 1234; adding to the result leaves the cache unchanged,
            // though the items are shared.
            return new ObservableCollection<Filiali>(listaFiliali
                .Where(b => b.Abi  == banca.Abi));
        }

        public ObservableCollection<Filiali> GetFiliali()
        {
            return listaFiliali;
        }

        /// <summary>
        /// Inserts or updates one bank row by ABI, each call with bridator own context and save.
        /// </summary>
        internal void AggiornaBanche(Model.Banche itemdarec)
        {
            using (var context = new LibreriaFilesContext())
            {
                bool flagins = false;
                LibModel.tababi itemdb = context.tababi.FirstOrDefault(z => z.Abi == itemdarec.Abi);
                if (itemdb == null)
                {
                    itemdb = new LibModel.tababi();
                    flagins = true;
                }
                // The key is set again after the generic copy so the lookup value is what gets
                // saved; a zero ABI only shows a message and the save still goes ahead.
                GestioneDB.CopiaProprieta(itemdarec, itemdb);
                itemdb.Abi = itemdarec.Abi;
                if (itemdb.Abi == 0) MessageBox.Show("Abi");
                // Only new rows need Add; a row found by FirstOrDefault is already tracked, so
                // saving writes the copied values.
                if (flagins) context.tababi.Add(itemdb);
                bool ok = GestioneDB.Salvadati(context);
            }
        }
        /// <summary>
        /// Same upsert keyed on the branch Id, so the caller must assign the Id of a new branch.
        /// </summary>
        internal void AggiornaFiliali(Model.Filiali itemdarec)
        {
            using (var context = new LibreriaFilesContext())
            {
                bool flagins = false;
                LibModel.tababicab itemdb = context.tababicab.FirstOrDefault(z => z.Id == itemdarec.Id);
                if (itemdb == null)
                {
                    itemdb = new LibModel.tababicab();
                    flagins = true;
                }
                GestioneDB.CopiaProprieta(itemdarec, itemdb);
                itemdb.Id = itemdarec.Id;
                if (itemdb.Id == 0) MessageBox.Show("Cab");
                if (flagins) context.tababicab.Add(itemdb);
                bool ok = GestioneDB.Salvadati(context);
            }
        }
    }
}
