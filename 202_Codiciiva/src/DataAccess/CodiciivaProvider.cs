/*
 * Reads and writes code rows and the links attached to them, moving data between database entities
 * and the observable models the views bind to. GetCodiciiva loads every code together with its
 * links, and LeggiVociRaccordo lists the items a link can point to. Aggiorna, Cancella,
 * AggiornaRaccordo and CancellaRaccordo each save or remove one row. Each of those four creates a
 * context in a using block and returns the bool from GestioneDB.Salvadati. No state is kept
 * between calls.
 */
using Libreria;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Libreria.DataContext;
using System.Collections.Generic;
using Codiciiva.Model;

namespace Codiciiva.DataAccess
{
    /// <summary>
    /// Each method opens bridator own context and disposes it before returning, so no tracked entity
    /// outlives a call.
    /// </summary>
    public class CodiciivaProvider
    {
        /// <summary>
        /// Holds no state, so one instance can serve any number of calls.
        /// </summary>
        public CodiciivaProvider()
        {
            
        }



        /// <summary>
        /// Builds a new list on each call. Every row of the codiciiva set becomes a Codiciiva
        /// model, and its ListaRaccordi gets one Raccordoredditi for each raccordoredditi row whose
        /// CodiceIva equals that code's Codice. The returned models are new objects tied to nothing
        /// in the disposed context, so editing them changes nothing until Aggiorna or
        /// AggiornaRaccordo is called.
        /// </summary>
        public ObservableCollection<Codiciiva.Model.Codiciiva> GetCodiciiva()
        {
            ObservableCollection<Codiciiva.Model.Codiciiva> listadarit = new ObservableCollection<Codiciiva.Model.Codiciiva>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                DbSet<Libreria.Model.codiciiva> codiciiva = DNROC.codiciiva;
                // For each code this query also loads bridator links, matched by code text instead of
                // by a navigation property.
                var codiceivaraccordatura = from tcodiva in codiciiva
                                   select new
                                   {
                                       codiva = tcodiva,
                                       raccordi = (from tracc in DNROC.raccordoredditi where tracc.CodiceIva == tcodiva.Codice select tracc).ToList()
                                   };
                // The query runs only when this loop enumerates it, so the loop must stay inside
                // the using block. Returning from inside the block is fine because the list is
                // already filled by then.
                foreach (var codiceraccorda in codiceivaraccordatura)
                {
                    Codiciiva.Model.Codiciiva tcodiv = new Codiciiva.Model.Codiciiva();
                    GestioneDB.CopiaProprieta(codiceraccorda.codiva, tcodiv);
                    // Assigned before the inner loop, so a code with no matching links still gets
                    // an empty, non-null list.
                    tcodiv.ListaRaccordi = new ObservableCollection<Raccordoredditi>();
                    foreach (Libreria.Model.raccordoredditi raccordotDB in codiceraccorda.raccordi)
                    {
                        Codiciiva.Model.Raccordoredditi raccordott = new Raccordoredditi();
                        GestioneDB.CopiaProprieta(raccordotDB, raccordott);
                        tcodiv.ListaRaccordi.Add(raccordott);
                    }
                    listadarit.Add(tcodiv);
                }
                return listadarit;
            }

        }
        /// <summary>
        /// Lists vociredditi rows as Vociredditi models through LibreriaFilesContext, a different
        /// context from the one every other method here uses. Only rows with a TipoImportoIva and
        /// no Aliquota are kept. For example, a row with TipoImportoIva set and Aliquota 22 is left
        /// out, and so is one whose TipoImportoIva is null.
        /// </summary>
        public ObservableCollection<Model.Vociredditi> LeggiVociRaccordo()
        {
            ObservableCollection<Model.Vociredditi> listadarit = new ObservableCollection<Model.Vociredditi>();
            using (LibreriaFilesContext DNROC = new LibreriaFilesContext())
            {
                // On two bool operands the single & is a logical AND, so both conditions must
                // hold.
                var vocinoniva = from Tvoci in DNROC.vociredditi
                                 where Tvoci.TipoImportoIva != null & Tvoci.Aliquota == null
                                 select new
                                 {
                                     voce = Tvoci
                                 };
                
                foreach (var vocenoniva in vocinoniva)
                {
                    Model.Vociredditi tvoce = new Model.Vociredditi();
                    GestioneDB.CopiaProprieta(vocenoniva.voce, tvoce);
                    listadarit.Add(tvoce);
                }
            }
            return listadarit;

        }
        /// <summary>
        /// With nuovo true, a new entity is created with the model's Codice and added. Otherwise
        /// the existing row with the same Codice is looked up and updated in place.
        /// </summary>
        public bool Aggiorna(Codiciiva.Model.Codiciiva itemdarec, bool nuovo)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.codiciiva chiocc = null;
                if (nuovo)
                {
                    chiocc = new Libreria.Model.codiciiva();
                    chiocc.Codice = itemdarec.Codice;
                }
                else
                    chiocc = DNROC.codiciiva.FirstOrDefault(z => z.Codice == itemdarec.Codice);
                GestioneDB.CopiaProprieta(itemdarec, chiocc);
                // Add comes after the copy, so the entity enters the context as added with its
                // values already set.
                if (nuovo)
                    DNROC.codiciiva.Add(chiocc);
                return GestioneDB.Salvadati(DNROC);
            }
        }
        /// <summary>
        /// Looks the row up by Codice, and if none exists nothing is removed and the save runs with
        /// no changes. The links removed are the ones in the model's ListaRaccordi, not a fresh
        /// query. A link row in the database that is missing from that list stays in place.
        /// </summary>
        public bool Cancella(Codiciiva.Model.Codiciiva itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.codiciiva chiocc = DNROC.codiciiva.FirstOrDefault(z => z.Codice == itemdacanc.Codice);
                if (chiocc != null)
                {
                    // Each link is removed in bridator own context and saved at once, so links can
                    // already be gone even when the code delete below then fails.
                    foreach (Codiciiva.Model.Raccordoredditi itemraccordo in itemdacanc.ListaRaccordi)
                    {
                        this.CancellaRaccordo(itemraccordo);
                    }
                    DNROC.codiciiva.Remove(chiocc);
                }
                return GestioneDB.Salvadati(DNROC);
            }
        } 



        /// <summary>
        /// An Id of 0 marks a new link, which is created and added; any other Id updates the row
        /// with that Id. After a successful save the Id is written back to the model, so a later
        /// call with the same model updates instead of inserting again.
        /// </summary>
        public bool AggiornaRaccordo(Codiciiva.Model.Raccordoredditi itemdarec) 
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.raccordoredditi chiocc = null;
                if (itemdarec.Id == 0)
                    chiocc = new Libreria.Model.raccordoredditi();
                else
                    chiocc = DNROC.raccordoredditi.FirstOrDefault(z => z.Id == itemdarec.Id);
                GestioneDB.CopiaProprieta(itemdarec, chiocc);
                if (itemdarec.Id == 0)
                    DNROC.raccordoredditi.Add(chiocc);
                // For a new entity this still copies 0; the value that matters is written again
                // after the save.
                itemdarec.Id = chiocc.Id;
                bool risu = GestioneDB.Salvadati(DNROC);
                if (risu)
                {
                    // If the save succeeded but the entity still shows Id 0, it is removed and
                    // added again. Each step is saved with SaveChanges directly, not through
                    // Salvadati, so their outcome does not change risu.
                    if (chiocc.Id == 0)
                    {
                        DNROC.raccordoredditi.Remove(chiocc);
                        DNROC.SaveChanges();
                        DNROC.raccordoredditi.Add(chiocc);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = chiocc.Id;
                }
                return risu;
            }
        }
        /// <summary>
        /// Removes the link with the given Id in bridator own context; an Id with no matching row just
        /// leads to a save with nothing to change.
        /// </summary>
        public bool CancellaRaccordo(Codiciiva.Model.Raccordoredditi itemdacanc)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Libreria.Model.raccordoredditi chiocc = DNROC.raccordoredditi.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (chiocc != null)
                    DNROC.raccordoredditi.Remove(chiocc);
                return GestioneDB.Salvadati(DNROC);
            }
        }



    }
}
