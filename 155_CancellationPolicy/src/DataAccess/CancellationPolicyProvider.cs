/*
 * Reads and writes cancellation policies, their periods and their methods, using the
 * LibreriaDBContext entities as storage and the CancellationPolicy.Model objects as the values
 * handed to callers. GestioneDB.CopiaProprieta copies property values between the two kinds of
 * object in both directions. Every method opens its own context in a using block and disposes it
 * before returning, so no tracked entity outlives a call. Loading returns policies with their
 * periods already attached and sorted. Policies and methods are saved by update-or-insert, periods
 * only by insert, and each of these writes the database Id back onto the caller's model.
 */
using System.Collections.Generic;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.ObjectModel;

namespace CancellationPolicy.DataAccess
{
    /// <summary>
    /// Has no fields, so its methods share no state between calls.
    /// </summary>
    public class CancellationPolicyProvider
    {
        /// <summary>
        /// Recupera la lista delle policy
        /// </summary>
        internal ObservableCollection<CancellationPolicy.Model.Cancellationpolicy> CaricaSequenze(bool swIncludiObsoleti)
        {
            // Creo la lista da ritornare
            ObservableCollection<CancellationPolicy.Model.Cancellationpolicy> oList = new();
            // Recupero i dati
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // One query loads each policy with bridator periods matched by IdCancellationPolicy;
                // filtering on swObsoleto happens afterwards in memory, so retired policies are
                // always read from the database.
                var collInterna = DNROC.cancellationpolicy
                .Select(Tcancpol => new { cancellationpolicy = Tcancpol, cancellationpolicyperiodi = DNROC.cancellationpolicyperiodi.Where(z => z.IdCancellationPolicy == Tcancpol.Id).ToList() })
                .ToList();
                // Copio in dataobj
                foreach (var item in collInterna)
                {
                    // A policy is kept when obsolete ones are requested, or when its swObsoleto is
                    // false; with swIncludiObsoleti false, a policy marked obsolete is skipped.
                    if (!swIncludiObsoleti && item.cancellationpolicy.swObsoleto == false || swIncludiObsoleti)
                    {
                        // Aggiungo l'oggetto
                        CancellationPolicy.Model.Cancellationpolicy newOggetto = new();
                        // The policy's own values are copied first, so its period list is filled
                        // on the new model rather than on the entity.
                        GestioneDB.CopiaProprieta(item.cancellationpolicy, newOggetto);
                        // A questo aggiungo anche i periodi
                        foreach (Libreria.Model.cancellationpolicyperiodi oPeriodi in item.cancellationpolicyperiodi.OrderBy(o => o.GiorniAnticipo))
                        {
                            // Periods are added in ascending GiorniAnticipo order, so stored
                            // values 30, 7 and 1 end up in ListaPeriodi as 1, 7, 30.
                            CancellationPolicy.Model.Cancellationpolicyperiodi oToAdd = new();
                            GestioneDB.CopiaProprieta(oPeriodi, oToAdd);
                            // Aggiungo alla lista dei periodi
                            newOggetto.ListaPeriodi.Add(oToAdd);
                        }
                        // Only policies that passed the filter reach the list.
                        oList.Add(newOggetto);
                    }
                    else
                        continue;
                }
            }
            // The final order is by Descrizione, whatever order the database returned.
            return new ObservableCollection<Model.Cancellationpolicy>(oList.OrderBy(o => o.Descrizione));
        }

        /// <summary>
        /// Carica i metodi presenti
        /// </summary>
        internal ObservableCollection<CancellationPolicy.Model.Cancellationpolicymetodi> CaricaMetodi()
        {
            // Creo la lista da ritornare
            ObservableCollection<CancellationPolicy.Model.Cancellationpolicymetodi> oList = new();
            // Recupero i dati
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Every method row is read, with no filter.
                foreach (cancellationpolicymetodi obj in DNROC.cancellationpolicymetodi)
                {
                    CancellationPolicy.Model.Cancellationpolicymetodi Temp = new Model.Cancellationpolicymetodi();
                    GestioneDB.CopiaProprieta(obj, Temp);
                    oList.Add(Temp);
                }

                // The sorted copy is built while the context is still open. oList already holds
                // plain model objects, so nothing depends on the context after it is disposed.
                return new ObservableCollection<Model.Cancellationpolicymetodi>(oList.OrderBy(o => o.Descrizione));
            }

        }

        /// <summary>
        /// Aggiorna la sequenza
        /// </summary>
        public void AggiornaSequenza(CancellationPolicy.Model.Cancellationpolicy TCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // A model whose Id matches no row is treated as new and inserted.
                cancellationpolicy? Rec = DNROC.cancellationpolicy
                  .FirstOrDefault(z => z.Id == TCancellationPolicy.Id);
                if (Rec == null)
                {
                    // The new entity is added to the set before the copy. Because the context
                    // keeps track of this instance, the values copied next are included when it is
                    // saved.
                    Rec = new cancellationpolicy();
                    // Aggiungo il record
                    DNROC.cancellationpolicy.Add(Rec);
                }
                // Copio
                GestioneDB.CopiaProprieta(TCancellationPolicy, Rec);
                // Inserts and updates are both written in this single SaveChanges.
                DNROC.SaveChanges();
                // Id is read back after saving, so an Id the database assigned on insert reaches
                // the caller and later calls can find the row.
                TCancellationPolicy.Id = Rec.Id;
            }
        }

        /// <summary>
        /// Cancella una sequenza
        /// </summary>
        public void CancellaSequenza(CancellationPolicy.Model.Cancellationpolicy TCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                cancellationpolicy? Rec = DNROC.cancellationpolicy
                  .FirstOrDefault(z => z.Id == TCancellationPolicy.Id);
                // An Id with no matching row is ignored silently, with no error.
                if (Rec != null)
                {
                    // Only the policy row is removed here; bridator periods are deleted separately
                    // through CancellaPeriodo or by whatever the database does on delete.
                    DNROC.cancellationpolicy.Remove(Rec);
                    DNROC.SaveChanges();
                }

            }
        }

        /// <summary>
        /// Aggiorna il metodo
        /// </summary>
        public void AggiornaMetodo(CancellationPolicy.Model.Cancellationpolicymetodi TCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Same update-or-insert pattern as AggiornaSequenza, applied to the methods set.
                cancellationpolicymetodi? Rec = DNROC.cancellationpolicymetodi
                  .FirstOrDefault(z => z.Id == TCancellationPolicy.Id);
                if (Rec == null)
                {
                    Rec = new cancellationpolicymetodi();
                    // Aggiungo il record
                    DNROC.cancellationpolicymetodi.Add(Rec);
                }
                // Copio
                GestioneDB.CopiaProprieta(TCancellationPolicy, Rec);
                DNROC.SaveChanges();
                // Writing the Id back lets a second call update this row instead of inserting
                // another one.
                TCancellationPolicy.Id = Rec.Id;
            }
        }

        /// <summary>
        /// Cancella il metodo
        /// </summary>
        public void CancellaMetodo(CancellationPolicy.Model.Cancellationpolicymetodi TCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                cancellationpolicymetodi? Rec = DNROC.cancellationpolicymetodi
                  .FirstOrDefault(z => z.Id == TCancellationPolicy.Id);
                if (Rec != null)
                {
                    // Deleting an Id that doesn't exist does nothing.
                    DNROC.cancellationpolicymetodi.Remove(Rec);
                    DNROC.SaveChanges();
                }

            }
        }

        /// <summary>
        /// Aggiunge un periodo
        /// </summary>
        public void AggiungiPeriodo(CancellationPolicy.Model.Cancellationpolicyperiodi TCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // No lookup is done, so every call inserts a new row; calling it twice with the
                // same model adds two periods.
                cancellationpolicyperiodi? Rec = new cancellationpolicyperiodi();
                // Copio
                GestioneDB.CopiaProprieta(TCancellationPolicy, Rec);
                DNROC.cancellationpolicyperiodi.Add(Rec);
                DNROC.SaveChanges();
                // The caller needs this Id before CancellaPeriodo can find the row again.
                TCancellationPolicy.Id = Rec.Id;
            }
        }

        /// <summary>
        /// Cancella un periodo
        /// </summary>
        public void CancellaPeriodo(CancellationPolicy.Model.Cancellationpolicyperiodi TCancellationPolicy)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The period is located only by its own Id, not by its policy.
                cancellationpolicyperiodi? Rec = DNROC.cancellationpolicyperiodi
                  .FirstOrDefault(z => z.Id == TCancellationPolicy.Id);
                if (Rec != null)
                {
                    DNROC.cancellationpolicyperiodi.Remove(Rec);
                    // Changes are saved only when a matching row was found and removed.
                    DNROC.SaveChanges();
                }

            }
        }
    }
}
