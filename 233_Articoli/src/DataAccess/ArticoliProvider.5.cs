/*
 * Reads, saves and deletes the price rows that link a service to a structure and a department, and
 * lists the departments that have no children. Each method opens its own LibreriaDBContext, and
 * the methods share no state. CaricaServiziReparti turns the stored rows for one service and
 * structure into model objects with five price fields. Their structure and department are copied
 * in through GestioneDB.CopiaProprieta. AggiornaServiziReparti inserts or updates one such object
 * by Id and writes the key back, and CancellaServiziReparti deletes by Id.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Articoli.Model;
using System.Data;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {

        /// <summary>
        ///     Carrica Servizi Reparti
        /// </summary>
        /// <param name="idarticolo">Id Articolo</param>
        /// <param name="idstruttura">Id Struttura</param>
        /// <returns></returns>
        public ObservableCollection<Articoli.Model.Servizireparti> CaricaServiziReparti(int idarticolo, int idstruttura)
        {
            // Returned empty when no row matches both ids.
            ObservableCollection<Articoli.Model.Servizireparti> osr = new ObservableCollection<Articoli.Model.Servizireparti>() { };
            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // Each result pairs the row with its related structure and department, which the
                // loop reads while the context is still open.
                var get1 = contesto.servizireparti.Where(Tsr => Tsr.IdServizio == idarticolo && Tsr.IdStrutturaRicettiva == idstruttura).Select(Tsr => new { Tsr, Tsr.strutturericettive, Tsr.reparti });
                foreach (var x in get1)
                {
                    // The nested objects are created first because CopiaProprieta fills existing
                    // instances; both description fields are then read from these copies.
                    Articoli.Model.Servizireparti sr = new Articoli.Model.Servizireparti() { StrutturaRicettiva = new Articoli.Model.StruttureRicettive(), Reparto = new Articoli.Model.Reparti() };
                    sr.Id = x.Tsr.Id;
                    sr.IdServizio = x.Tsr.IdServizio;
                    GestioneDB.CopiaProprieta(x.strutturericettive, sr.StrutturaRicettiva);
                    sr.DescrizioneSR = sr.StrutturaRicettiva.Descrizione;
                    GestioneDB.CopiaProprieta(x.reparti, sr.Reparto);
                    sr.DescrizioneReparto = sr.Reparto.Descrizione;
                    sr.Prezzo = x.Tsr.Prezzo;
                    sr.Prezzo1 = x.Tsr.Prezzo1;
                    sr.Prezzo2 = x.Tsr.Prezzo2;
                    sr.Prezzo3 = x.Tsr.Prezzo3;
                    sr.Prezzo4 = x.Tsr.Prezzo4;
                    osr.Add(sr);
                }
            }
            return osr;
        }

        /// <summary>
        ///     Mi carica i reparti
        /// </summary>
        /// <returns></returns>
        public ObservableCollection<Reparti> CaricaReparti()
        {
            ObservableCollection<Reparti> ObservableList = new ObservableCollection<Reparti>();
            ObservableCollection<Reparti> ar = new ObservableCollection<Reparti>();

            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // Departments with TipoProduzione 4 are dropped here, so the parent check below
                // considers only the departments that remain.
                var get1 = contesto.reparti.Where(x => x.TipoProduzione != 4);
                foreach (var x in get1)
                {
                    Reparti rp = new Reparti();
                    GestioneDB.CopiaProprieta(x, rp);
                    ar.Add(rp);
                }
            }
            foreach (var item in ar)
            {
                // Keeps a department only if no loaded department names it in IdParent. With A (Id
                // 1) and B (Id 2, IdParent 1), A is dropped and B is kept. This scans the whole
                // list once per item.
                if (ar.Where(x => x.IdParent == item.Id).Count() == 0)
                {
                    Reparti rp = new Reparti();
                    // A further copy is made, so the returned objects are separate from those in
                    // ar.
                    GestioneDB.CopiaProprieta(item, rp);
                    ObservableList.Add(rp);
                }
            }
            // The sorted result replaces the collection rather than reordering it in place.
            ObservableList = new ObservableCollection<Reparti>(ObservableList.OrderBy(o => o.Descrizione));
            return ObservableList;
        }

        /// <summary>
        ///     Aggiorna del servizio reparti
        /// </summary>
        /// <param name="TServiziReparti">Dati da salvare</param>
        public void AggiornaServiziReparti(Articoli.Model.Servizireparti TServiziReparti)
        {
            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                // An Id with no stored row, such as that of a new object, leads to an insert.
                Libreria.Model.servizireparti r2 = contesto.servizireparti.FirstOrDefault(z => z.Id == TServiziReparti.Id);
                if (r2 == null)
                {
                    r2 = new Libreria.Model.servizireparti();
                    contesto.servizireparti.Add(r2);
                }
                r2.IdServizio = TServiziReparti.IdServizio;
                // StrutturaRicettiva and Reparto must not be null; only their Id values are
                // stored.
                r2.IdStrutturaRicettiva = TServiziReparti.StrutturaRicettiva.Id;
                r2.IdReparto = TServiziReparti.Reparto.Id;
                r2.Prezzo = TServiziReparti.Prezzo;
                r2.Prezzo1 = TServiziReparti.Prezzo1;
                r2.Prezzo2 = TServiziReparti.Prezzo2;
                r2.Prezzo3 = TServiziReparti.Prezzo3;
                r2.Prezzo4 = TServiziReparti.Prezzo4;

                contesto.SaveChanges();
                // After an insert, SaveChanges has filled r2.Id, and copying it back lets a later
                // save or delete of the same object reach this row.
                TServiziReparti.Id = r2.Id;
            }
        }

        /// <summary>
		///     Rimuove la riga selezionata
		/// </summary>
		/// <param name="TServizireparti">Parametro selezionato</param>
		public void CancellaServiziReparti(Articoli.Model.Servizireparti TServizireparti)
        {
            using (LibreriaDBContext contesto = new LibreriaDBContext())
            {
                Libreria.Model.servizireparti w1 = contesto.servizireparti.FirstOrDefault(z => z.Id == TServizireparti.Id);
                // When no row has this Id, nothing is removed and no error is raised.
                if (w1 != null)
                {
                    contesto.servizireparti.Remove(w1);
                    contesto.SaveChanges();
                }
            }
        }
    }
}
