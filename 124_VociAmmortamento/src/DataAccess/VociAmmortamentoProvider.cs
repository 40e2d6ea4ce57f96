/*
 * Moves depreciation reference data (groups, categories with their yearly coefficients, and
 * raccordi) between the Libreria database and the app's own model types. Each method opens its own
 * LibreriaDBContext and disposes it before returning, so the class keeps no state and no tracked
 * entity outlives a call. Reads copy every row into a fresh app-side object through
 * GestioneDB.CopiaProprieta and return them in an ObservableCollection. Writes go the other way:
 * Id 0 marks a new record and any other Id an existing one, and GestioneDB.Salvadati then saves
 * the context.
 */
using System.Collections.ObjectModel;
using VociAmmortamento.Model;
using Libreria;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;

namespace VociAmmortamento.DataAccess
{
    /// <summary>
    /// Fornitore dei dati grezzi per l'app VociAmmortamento
    /// </summary>
    public class VociAmmortamentoProvider
    {
        /// <summary>
        /// Returns every row of cespitigruppi; an empty table gives an empty collection, not null,
        /// because the collection is created before the query runs.
        /// </summary>
        internal ObservableCollection<Cespitigruppi> LeggiCespitiGruppi()
        {
            ObservableCollection<Cespitigruppi> risultato = new ObservableCollection<Cespitigruppi>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
             // The anonymous wrapper only holds the entity, and ToList runs the query while the
             // context is still open, so the copying loop below works on rows already in memory.
             var tvoci   =  ctx.cespitigruppi.Select(Tgruppi => new
                {
                    gruppo = Tgruppi
                }).ToList();
                foreach (var item in tvoci)
                {
                    // Each row gets its own new app-side object, so later edits to the returned
                    // items do not touch the entities read here.
                    Cespitigruppi daAggiungere = new Cespitigruppi();
                    GestioneDB.CopiaProprieta(item.gruppo, daAggiungere);
                    risultato.Add(daAggiungere);
                }
            }
            return risultato;
        }
        /// <summary>
        /// Reads every asset category together with bridator yearly coefficients.
        /// </summary>
        internal ObservableCollection<Cespitivoci> LeggiCespitiVoci()
        {
            ObservableCollection<Cespitivoci> risultato = new ObservableCollection<Cespitivoci>();
            
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Coefficients are loaded inside the same projection, matched by IdVoce equal to
                // the category Id; a category with no coefficients ends up with an empty list.
                var tvoci = ctx.cespitivoci.Select(Tvoci => new
                {
                    voce = Tvoci,
                    coefficienti = ctx.cespiticoefficienti.Where(Tcoeff => Tcoeff.IdVoce == Tvoci.Id).ToList()
                }).ToList();
                foreach (var item in tvoci)
                {
                    Cespitivoci daAggiungere = new Cespitivoci();
                    GestioneDB.CopiaProprieta(item.voce, daAggiungere);
                    daAggiungere.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>();
                    foreach (var coefficiente in item.coefficienti)
                    {
                        Cespiticoefficienti daCopiare = new Cespiticoefficienti();
                        GestioneDB.CopiaProprieta(coefficiente, daCopiare);
                        daAggiungere.ListaCoefficienti.Add(daCopiare);
                    }
                   // Rebuilds the list ordered by Anno descending so the newest year comes first,
                   // for example years 2021, 2023, 2022 become 2023, 2022, 2021; the collection
                   // filled just above is replaced, not sorted in place.
                   daAggiungere.ListaCoefficienti = new ObservableCollection<Cespiticoefficienti>(daAggiungere.ListaCoefficienti.OrderByDescending(a => a.Anno));
                    risultato.Add(daAggiungere);
                }
                
            }
            return risultato;
        }
        /// <summary>
        /// Same read pattern as LeggiCespitiGruppi, applied to the cespitiraccordi table.
        /// </summary>
        internal ObservableCollection<Cespitiraccordi> LeggiCespitiRaccordi()
        {
            ObservableCollection<Cespitiraccordi> risultato = new ObservableCollection<Cespitiraccordi>(); 
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                var tvoci = ctx.cespitiraccordi.Select(Tracc => new
                {
                  raccordo = Tracc
                }).ToList();

                foreach (var item in tvoci)
                {
                    Cespitiraccordi daAggiungere = new Cespitiraccordi();
                    GestioneDB.CopiaProprieta(item.raccordo, daAggiungere);
                    risultato.Add(daAggiungere);
                }
            }

            return risultato;
        }
        internal void AggiornaCespitiGruppo(Cespitigruppi ItemCorrente)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.cespitigruppi cg = null;
               // Id 0 marks an item not yet stored; any other Id is looked up in this context so
               // the copied values land on a tracked row and saving updates it.
               if (ItemCorrente.Id ==0)
                    cg = new Libreria.Model.cespitigruppi();
                   
                else
                    cg = ctx.cespitigruppi.FirstOrDefault(z => z.Id == ItemCorrente.Id);
                
                GestioneDB.CopiaProprieta(ItemCorrente, cg);
                // Only the newly created entity has to be added; a row read through ctx is already
                // tracked.
                if (ItemCorrente.Id == 0 ) 
                    ctx.cespitigruppi.Add(cg);
                bool risposta = GestioneDB.Salvadati(ctx);
                // The key is read back after saving, so the caller's object carries the entity's
                // Id and a second call on the same item takes the update branch instead of
                // inserting again.
                ItemCorrente.Id = cg.Id;
            }
        }
        internal void Cancella(Cespitigruppi itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The row is reloaded by Id inside this context because only an entity it tracks
                // can be removed; if no row matches, nothing is removed and Salvadati is still
                // called.
                Libreria.Model.cespitigruppi cg = ctx.cespitigruppi.FirstOrDefault(z=> z.Id == itemdacanc.Id);
                if (cg != null)
                {
                    ctx.cespitigruppi.Remove(cg);

                }
                GestioneDB.Salvadati(ctx);

            }
        }
        /// <summary>
        /// Same insert-or-update flow as AggiornaCespitiGruppo, for a category row of cespitivoci.
        /// </summary>
        internal void AggiornaCespitiVoce(Cespitivoci VoceCorrente)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            { 
                Libreria.Model.cespitivoci vc = null;
                if (VoceCorrente.Id == 0)
                    vc = new Libreria.Model.cespitivoci();

                else
                    vc = ctx.cespitivoci.FirstOrDefault(z => z.Id == VoceCorrente.Id);

                GestioneDB.CopiaProprieta(VoceCorrente, vc);
                if (VoceCorrente.Id == 0)
                    ctx.cespitivoci.Add(vc);
                bool risposta = GestioneDB.Salvadati(ctx);
                VoceCorrente.Id = vc.Id;
            }
        }
        /// <summary>
        /// Same delete pattern as Cancella, for a category looked up by Id.
        /// </summary>
        internal void CancellaVoce(Cespitivoci itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.cespitivoci vc = ctx.cespitivoci.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (vc != null)
                {
                    ctx.cespitivoci.Remove(vc);

                }
                GestioneDB.Salvadati(ctx);

            }
        }
        /// <summary>
        /// Returns true when at least one cespitianagrafica record has IdVoce equal to idvoce,
        /// false when none does; FirstOrDefault stops at the first match.
        /// </summary>
        internal bool ctrVoce(int idvoce)
        {bool risultato = false;
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
              Libreria.Model.cespitianagrafica  valore = ctx.cespitianagrafica.FirstOrDefault(z => z.IdVoce == idvoce);
                if (valore != null)
                    risultato = true;
           }
            return risultato;
        }
        /// <summary>
        /// Same insert-or-update flow, for one row of cespiticoefficienti; Id 0 means a coefficient
        /// not yet stored.
        /// </summary>
        internal void AggiornaCespitiCoefficiente(Cespiticoefficienti CoefficienteCorrente)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.cespiticoefficienti cc = null;
                if (CoefficienteCorrente.Id == 0)
                    cc = new Libreria.Model.cespiticoefficienti();

                else
                    cc = ctx.cespiticoefficienti.FirstOrDefault(z => z.Id == CoefficienteCorrente.Id);

                GestioneDB.CopiaProprieta(CoefficienteCorrente, cc);
                if (CoefficienteCorrente.Id == 0)
                    ctx.cespiticoefficienti.Add(cc);
                bool risposta = GestioneDB.Salvadati(ctx);
                CoefficienteCorrente.Id = cc.Id;
            }
        }
        /// <summary>
        /// Removes the coefficient with the given Id; when no row has that Id, the table is left as
        /// it was.
        /// </summary>
        internal void CancellaCoefficiente(Cespiticoefficienti itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.cespiticoefficienti vc = ctx.cespiticoefficienti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (vc != null)
                {
                    ctx.cespiticoefficienti.Remove(vc);

                }
                GestioneDB.Salvadati(ctx);

            }
        }
        /// <summary>
        /// Same insert-or-update flow, for one row of cespitiraccordi; the stored Id is written
        /// back into raccordo at the end.
        /// </summary>
        internal void AggiornaCespitiRaccordo(Cespitiraccordi raccordo)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.cespitiraccordi cr = null;
                if (raccordo.Id == 0)
                    cr = new Libreria.Model.cespitiraccordi();

                else
                    cr = ctx.cespitiraccordi.FirstOrDefault(z => z.Id == raccordo.Id);

                GestioneDB.CopiaProprieta(raccordo, cr);
                if (raccordo.Id == 0)
                    ctx.cespitiraccordi.Add(cr);
                bool risposta = GestioneDB.Salvadati(ctx);
                raccordo.Id = cr.Id;
            }
        }
        /// <summary>
        /// Same delete pattern as the other Cancella methods, for a row of cespitiraccordi.
        /// </summary>
        internal void CancellaRaccordo(Cespitiraccordi itemdacanc)
        {
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                Libreria.Model.cespitiraccordi cr = ctx.cespitiraccordi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cr != null)
               
                    ctx.cespitiraccordi.Remove(cr);

                GestioneDB.Salvadati(ctx);
            }
        }
    }
}
