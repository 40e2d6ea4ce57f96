/*
 * Reads, upserts and deletes incentive rows keyed by Codice. Loading goes through GestioneDB and
 * returns an ordered observable list. Each write method opens its own LibreriaFilesContext, looks
 * the row up by Codice and saves before the context is disposed.
 */
using Libreria;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using Libreria.Model;
using TipiIncentiviINPS.Model;

namespace TipiIncentiviINPS.DataAccess {
    public class TipiIncentiviINPSProvider : ZENRELORModel {

        public ObservableCollection<Incentiviinps> CaricaTipiIncentiviINPS() {

            var risultato = GestioneDB.CaricaDatiFiles<Incentiviinps, incentiviinps>();
            // Sorts ascending by Codice; with the default string comparer, a null Codice sorts
            // first.
            var ls = new ObservableCollection<Incentiviinps>(risultato.OrderBy(o => o.Codice));
            return ls;
        }

        internal void AggiornaIncentivo(Incentiviinps incentiviINPSCorrente) {

            using (LibreriaFilesContext dbFiles = new LibreriaFilesContext()) {
                bool isAdd = false;
                // An existing row is updated in place, and Add is called only when no row has this
                // Codice. Saving twice with the same Codice therefore changes one row instead of
                // inserting two.
                Libreria.Model.incentiviinps incentiviinps = dbFiles.incentiviinps.FirstOrDefault(x => x.Codice == incentiviINPSCorrente.Codice);
                if (incentiviinps == null) {
                    isAdd = true;
                    incentiviinps = new incentiviinps();
                }
                GestioneDB.CopiaProprieta(incentiviINPSCorrente, incentiviinps);
                if (isAdd) dbFiles.incentiviinps.Add(incentiviinps);
                dbFiles.SaveChanges();
            }
        }

        internal void CancellaIncentivo(Incentiviinps incentiviINPSCorrente) {
            using (LibreriaFilesContext dbFiles = new LibreriaFilesContext()) {
                Libreria.Model.incentiviinps incentiviinps = dbFiles.incentiviinps.FirstOrDefault(x => x.Codice == incentiviINPSCorrente.Codice);
                // A Codice with no matching row is ignored and nothing is saved.
                if (incentiviinps != null) {
                    dbFiles.Remove(incentiviinps);
                    dbFiles.SaveChanges();
                }
            }
        }
    }
}
