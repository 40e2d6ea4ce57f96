/*
 * Reads and writes attendance codes between the presenzecodici table and the CodiciPresenza model,
 * copying each field by hand in both directions. GetCodiciPresenza reloads the whole table into an
 * internal list and hands out a sorted copy. Aggiorna and Cancella each work against a fresh
 * context and report the save's outcome as a bool. The internal list is the only state kept
 * between calls, and every read clears it first, so no call order is required.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;

 namespace CodiciPresenza.DataAccess
{
    /// <summary>
    /// Every call opens bridator own database context, so no tracked entity is kept between operations.
    /// </summary>
    public class CodiciPresenzaProvider
    {
        /// <summary>
        /// Scratch list filled by CaricaDati. Callers only ever receive copies of it, so edits to a
        /// returned collection never reach it.
        /// </summary>
        ObservableCollection<Model.CodiciPresenza> listaCodiciPresenza = new ObservableCollection<Model.CodiciPresenza>();
 
        public CodiciPresenzaProvider()
        {
        }
          /// <summary>
          /// Rebuilds listaCodiciPresenza from every row of presenzecodici. Clearing it first means
          /// a second call replaces the rows instead of appending to them. DataUltimaModifica is
          /// not carried over to the model.
          /// </summary>
          private void CaricaDati()
        {
            listaCodiciPresenza.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (presenzecodici item in db.presenzecodici)
                {
                    Model.CodiciPresenza itemcodpresenza = new Model.CodiciPresenza();
                    itemcodpresenza.Id= item.Id;
                    itemcodpresenza.Codice = item.Codice;
                    itemcodpresenza.Descrizione = item.Descrizione;
                    itemcodpresenza.swInputOre = item.swInputOre;
                    itemcodpresenza.swStampaLibroUnico = item.swStampaLibroUnico;
                    itemcodpresenza.swEsclusioneGGRetribuiti = item.swEsclusioneGGRetribuiti;
                    itemcodpresenza.swEsclusioneGGFiscali = item.swEsclusioneGGFiscali;
                    itemcodpresenza.Tipo = item.Tipo;
                    itemcodpresenza.TipoEventoCollegato = item.TipoEventoCollegato;
                    itemcodpresenza.swGestioneAltroCantiere = item.swGestioneAltroCantiere;
                    listaCodiciPresenza.Add(itemcodpresenza);
                }
            }               
        }
        /// <summary>
        /// Each call reads the database again and returns a new collection ordered by Codice, so
        /// stored codes FE and AB come back as AB, FE.
        /// </summary>
        public ObservableCollection<Model.CodiciPresenza> GetCodiciPresenza()
        {
            CaricaDati();
            return new ObservableCollection <Model.CodiciPresenza>(this.listaCodiciPresenza.OrderBy(O => O.Codice));
        }

        public bool Aggiorna(Model.CodiciPresenza itemdarec, bool nuovo)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                presenzecodici item=null;
                // A new row gets bridator Id from the database on save; an existing row is looked up by
                // Id in this context.
                if (nuovo)
                {
                    item = new presenzecodici();                   
                }
                else
                    item = db.presenzecodici.FirstOrDefault(z => z.Id == itemdarec.Id);             
                item.Codice = itemdarec.Codice;
                item.Descrizione = itemdarec.Descrizione;
                item.swInputOre = itemdarec.swInputOre;
                item.swStampaLibroUnico = itemdarec.swStampaLibroUnico;
                item.swEsclusioneGGRetribuiti = itemdarec.swEsclusioneGGRetribuiti;
                item.swEsclusioneGGFiscali = itemdarec.swEsclusioneGGFiscali;
                item.Tipo = itemdarec.Tipo;
                item.TipoEventoCollegato = itemdarec.TipoEventoCollegato;
                item.swGestioneAltroCantiere = itemdarec.swGestioneAltroCantiere;
                // The modification stamp is set here for both inserts and updates, in local time.
                item.DataUltimaModifica = DateTime.Now;
                if (nuovo)
                    db.presenzecodici.Add(item);
                // Only a successful save copies the row's Id back onto the model, so a failed
                // insert leaves the model's Id at 0.
                bool risultato = GestioneDB.Salvadati(db);
                if (risultato)
                    itemdarec.Id = item.Id;
                return risultato;
            }
        }
        public bool Cancella(Model.CodiciPresenza itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                presenzecodici item = db.presenzecodici.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // A row already gone is skipped, and the save still runs and returns bridator result.
                if (item != null)
                {
                    db.Remove(item);
                }
                return GestioneDB.Salvadati(db);
            }
        }
    }
}
