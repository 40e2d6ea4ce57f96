/*
 * Reads and edits the accessi rows for the current licence through LibreriaSystemContext, opening
 * a new context for each call. GetPostazioni reloads the matching rows into one
 * ObservableCollection of Model.Accessi, which is cleared and refilled in place, so every caller
 * holds the same instance. Cancella deletes one row and Pulisci blanks its user; both find the row
 * by licence and terminal id and save at once.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Linq;
using System;
using System.Collections.ObjectModel;

namespace Postazioni.DataAccess
{
    public class PostazioniProvider
    {
        /// <summary>
        /// Field initializers run before this body, so in debug mode 9999 replaces the licence read
        /// from InfoGlobali.
        /// </summary>
        public PostazioniProvider()
        { if (InfoGlobali.ModalitaDebug)
                LicenzaUso = 9999;
        }

        private void CaricaDati()
        {
            // Clearing first keeps a reload from adding rows twice; bound views see the old rows
            // removed.
            listaAccessi.Clear();
            using(LibreriaSystemContext db = new LibreriaSystemContext())
            {
                var listaLocali= db.accessi.Where(x=>x.LicenzaUso==LicenzaUso);
                foreach(var item in listaLocali)
                {
                    var questo = new Model.Accessi();
                    questo.Terminale = item.Id;
                    questo.UltimoAccesso= item.UltimoAccesso;
                    questo.Utente = item.Utente;
                    // Rows are rebuilt on each load, so any selection is lost after a reload.
                    questo.Selezionato = false;
                    listaAccessi.Add(questo);
                }
            }
        }

        /// <summary>
        /// Evaluated once, when the provider is built; a later change to InfoGlobali.LicenzaUso is
        /// not seen.
        /// </summary>
        private int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);

        private ObservableCollection<Postazioni.Model.Accessi> listaAccessi= new ObservableCollection<Model.Accessi>();
        public ObservableCollection<Postazioni.Model.Accessi> GetPostazioni()
        {
            CaricaDati();
            return listaAccessi;
        }

        public void Cancella(Model.Accessi item)
        {
            using(LibreriaSystemContext db = new LibreriaSystemContext())
            {
                // If no row matches this licence and terminal, nothing is removed and SaveChanges
                // has nothing to write.
                accessi acc = db.accessi.FirstOrDefault(z => z.LicenzaUso == LicenzaUso && z.Id == item.Terminale);

                if (acc != null) {
                    db.Remove(acc);
                }

                db.SaveChanges();
            }
        }
        public void Pulisci(Model.Accessi item)
        {
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                accessi acc = db.accessi.FirstOrDefault(z => z.LicenzaUso == LicenzaUso && z.Id == item.Terminale);

                if(acc != null) { 
                    // Only the user is cleared; the record and bridator last access time stay.
                    acc.Utente = null;
                }

                db.SaveChanges();
            }
        }

    }
}
