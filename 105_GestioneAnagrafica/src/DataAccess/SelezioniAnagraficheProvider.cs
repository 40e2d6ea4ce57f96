using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using System.Collections.ObjectModel;
using System.Linq;

namespace GestioneAnagrafica.DataAccess
{
    /// <summary>
    /// Saved selections of registry records. One table holds both: a row with
    /// IdSelezioniAnagrafiche 0 is a selection (its Descrizione is the name), every other row is
    /// one record (IdAnagrafica) of the selection whose Id it names.
    /// </summary>
    public class SelezioniAnagraficheProvider
    {
        public ObservableCollection<SelezioniAnagrafiche> ListaSelezionaAnagrafiche()
        {
            ObservableCollection<SelezioniAnagrafiche> Table = new ObservableCollection<SelezioniAnagrafiche>();
            using (var db = new LibreriaDBContext())
            {
                foreach (var item in db.selezionianagrafiche.OrderBy(s => s.Descrizione).ToList())
                {
                    SelezioniAnagrafiche e = new SelezioniAnagrafiche();
                    e.Id = item.Id;
                    e.IdSelezioniAnagrafiche = item.IdSelezioniAnagrafiche;
                    e.IdAnagrafica = item.IdAnagrafica;
                    e.Descrizione = item.Descrizione;
                    e.swTutte = item.swTutte;
                    Table.Add(e);
                }
            }
            return Table;
        }

        /// <summary>
        /// Saves the selection row (a new one gets its Id here) and then replaces its record rows
        /// with those in SelezioniAnagraficheDettaglio.
        /// </summary>
        public void Aggiorna(SelezioniAnagrafiche selezione)
        {
            using (var db = new LibreriaDBContext())
            {
                var testata = db.selezionianagrafiche.FirstOrDefault(s => s.Id == selezione.Id && s.IdSelezioniAnagrafiche == 0);
                if (testata == null)
                {
                    testata = new Libreria.Model.selezionianagrafiche();
                    db.selezionianagrafiche.Add(testata);
                }
                testata.IdSelezioniAnagrafiche = 0;
                testata.Descrizione = selezione.Descrizione;
                testata.swTutte = selezione.swTutte;
                if (!GestioneDB.Salvadati(db)) return;
                selezione.Id = testata.Id;

                db.selezionianagrafiche.RemoveRange(db.selezionianagrafiche.Where(s => s.IdSelezioniAnagrafiche == selezione.Id));
                if (selezione.SelezioniAnagraficheDettaglio != null)
                {
                    foreach (var dettaglio in selezione.SelezioniAnagraficheDettaglio.Where(d => d.AnagraficaSelezione != null))
                        db.selezionianagrafiche.Add(new Libreria.Model.selezionianagrafiche { IdSelezioniAnagrafiche = selezione.Id, IdAnagrafica = dettaglio.AnagraficaSelezione.Id });
                }
                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Deletes the selection row and its record rows.
        /// </summary>
        public void Cancella(SelezioniAnagrafiche selezione)
        {
            using (var db = new LibreriaDBContext())
            {
                db.selezionianagrafiche.RemoveRange(db.selezionianagrafiche.Where(s => s.Id == selezione.Id || s.IdSelezioniAnagrafiche == selezione.Id));
                GestioneDB.Salvadati(db);
            }
        }
    }
}
