/*
 * Moves printer configuration between the database and bindable model objects. Read methods open a
 * LibreriaDBContext (or a LibreriaSystemContext for accesses), copy each row into a new model
 * instance and return the results in ObservableCollections. Aggiorna, AggiornaRuolo and the delete
 * methods look rows up by Id and save through GestioneDB.Salvadati. Role rows are read per printer
 * by matching IdStampante to a printer's Id. Several lookup lists put a blank item first to act as
 * an empty choice, and GetStampantiCollegate reads printer names installed on the local machine
 * instead of the database.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Stampanti.Model;
using System.Data;
using Libreria;
using Libreria.DataContext;

using Libreria.Model;
using Libreria.GestioneTabelle;
using Microsoft.EntityFrameworkCore;
using System.Drawing.Printing;

namespace Stampanti.DataAccess
{
    /// <summary>
    /// Each call opens and disposes bridator own context, so returned objects are detached copies and
    /// edits reach the database only through Aggiorna, AggiornaRuolo or the delete methods.
    /// </summary>
    public class StampantiProvider
    {
        /// <summary>
        /// Read once when the provider is constructed; GetAccessi returns only access rows carrying
        /// this license number.
        /// </summary>
        int LicenzaUso = Convert.ToInt32(InfoGlobali.LicenzaUso);
        /// <summary>
        /// Shared across calls: GetStampanti clears and refills this same instance and returns it,
        /// so every caller of one provider holds the same collection and sees it change on the next
        /// GetStampanti.
        /// </summary>
        ObservableCollection<Stampanti.Model.Stampanti> listaStampanti = new ObservableCollection<Stampanti.Model.Stampanti>();

        public StampantiProvider()
        {

        }
        private void CaricaDati()
        {
            // Cleared first so a repeated load replaces the contents instead of appending
            // duplicates.
            listaStampanti.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only Id, Descrizione and NomeStampante are copied into each model item.
                foreach (var stp in db.stampanti)
                {
                    Stampanti.Model.Stampanti s = new Stampanti.Model.Stampanti();
                    s.Id = stp.Id;
                    s.Descrizione = stp.Descrizione;
                    s.NomeStampante = stp.NomeStampante;
                    listaStampanti.Add(s);
                }
            }

        }
        public ObservableCollection<Stampanti.Model.Stampanti> GetStampanti()
        {
            CaricaDati();
            return listaStampanti;
        }

        public ObservableCollection<Stampanti.Model.Accessi> GetAccessi()
        {
            ObservableCollection<Stampanti.Model.Accessi > accessi = new ObservableCollection<Stampanti.Model.Accessi>();
            // A default-valued Accessi goes first as the blank choice; the database rows follow
            // it.
            Stampanti.Model.Accessi ao = new Stampanti.Model.Accessi();
            accessi.Add(ao);
            using (LibreriaSystemContext db = new LibreriaSystemContext())
            {
                foreach (var acc in db.accessi.Where(x => x.LicenzaUso == LicenzaUso))
                {
                    ao = new Stampanti.Model.Accessi();
                    GestioneDB.CopiaProprieta(acc, ao);
                    // When no user name is stored the access Id is shown instead, so an entry with
                    // Id "x" and an empty Utente ends up with Utente "x".
                    if (string.IsNullOrEmpty(ao.Utente)) ao.Utente = ao.Id;
                    accessi.Add(ao);
                }
            }
            return accessi;
        }
        public ObservableCollection<Stampanti.Model.Strutturericettive> CaricaStrutture()
        {
            ObservableCollection<Stampanti.Model.Strutturericettive> Listastrutture = new ObservableCollection<Stampanti.Model.Strutturericettive>();
            // A placeholder with a null Id heads the list so a selector can offer no facility.
            Listastrutture.Add(new Strutturericettive { Id = null, Descrizione = "" });
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                foreach (var strutture in db.strutturericettive)
                {
                    Stampanti.Model.Strutturericettive str = new Stampanti.Model.Strutturericettive();
                    str.Id = strutture.Id;
                    str.Descrizione = strutture.Descrizione;
                    Listastrutture.Add(str);
                }


            }
            return Listastrutture;
        }

        public bool Aggiorna(Stampanti.Model.Stampanti itemdarec)
        {
            // Id 0 marks an item never saved, which is inserted; any other Id updates the stored
            // row with that Id.
            bool isnuovo = (itemdarec.Id == 0) ? true : false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.stampanti dbitem = null;
                if (isnuovo)
                    dbitem = new Libreria.Model.stampanti();
                else
                    dbitem = db.stampanti.FirstOrDefault(z => z.Id == itemdarec.Id);
                dbitem.Id = itemdarec.Id;
                dbitem.Descrizione = itemdarec.Descrizione;
                dbitem.NomeStampante = itemdarec.NomeStampante;
                // Only new entities are added; an existing one was loaded by this context and is
                // tracked, so its changed properties are written by the save.
                if (isnuovo) db.stampanti.Add(dbitem);

                bool ok = GestioneDB.Salvadati(db);
                // Writing the stored Id back means that an object saved with Id 0 and now holding,
                // say, 12 takes the update branch on the next Aggiorna instead of inserting again;
                // if the save fails, Id keeps its old value.
                if (ok) itemdarec.Id = dbitem.Id;
                return ok;

            }
        }
        public bool Cancella(Stampanti.Model.Stampanti itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var dbitem = db.stampanti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // When no row has this Id nothing is removed, yet the save still runs and its
                // result is returned.
                if (dbitem != null) db.stampanti.Remove(dbitem);

                return GestioneDB.Salvadati(db);
            }
        }
        /// <summary>
        /// Lists the printers installed on this machine through System.Drawing.Printing, with no
        /// database access.
        /// </summary>
        internal ObservableCollection<string> GetStampantiCollegate()
        {
            ObservableCollection<string> ListInstalledPrinters = new ObservableCollection<string>();
            // Find all printers installed
            for (int i = 0; i < PrinterSettings.InstalledPrinters.Count; i++)
            {
                ListInstalledPrinters.Add(PrinterSettings.InstalledPrinters[i]);
            }

            // OrderBy on strings uses the current culture's comparison, so the order of names can
            // differ between cultures.
            var sortedPrinters = ListInstalledPrinters.OrderBy(x => x);
            return new ObservableCollection<string>(sortedPrinters);
        }
        public ObservableCollection<Stampanti.Model.Stampantiruoli> GetStampantiRuoli(int idstampante)
        {
            ObservableCollection<Stampanti.Model.Stampantiruoli> lista = new ObservableCollection<Stampanti.Model.Stampantiruoli>();
            lista.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // Returns only the roles of the given printer; an Id with no rows gives an empty
                // collection with no blank entry.
                foreach (var dbitem in db.stampantiruoli.Where(x => x.IdStampante == idstampante))
                {
                    Stampanti.Model.Stampantiruoli s = new Stampantiruoli();
                    // The model is filled by the generic property copy rather than by assignments
                    // written out here.
                    GestioneDB.CopiaProprieta(dbitem, s);

                    lista.Add(s);
                }
            }
            return lista;
        }
        public bool AggiornaRuolo(Stampanti.Model.Stampantiruoli itemdarec)
        {
            // Same Id 0 rule as Aggiorna.
            bool isnuovo = (itemdarec.Id == 0) ? true : false;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                Libreria.Model.stampantiruoli dbitem = null;
                if (isnuovo) dbitem = new Libreria.Model.stampantiruoli(); else dbitem = db.stampantiruoli.FirstOrDefault(z => z.Id == itemdarec.Id);

                // The model's values are copied onto the entity, either the new one or the one
                // found by Id, before it is added or saved.
                GestioneDB.CopiaProprieta(itemdarec, dbitem);

                if (isnuovo) db.stampantiruoli.Add(dbitem);

                bool ok = GestioneDB.Salvadati(db);
                // As in Aggiorna, the stored Id is written back only when the save succeeds.
                if (ok) itemdarec.Id = dbitem.Id;

                return ok;
            }
        }
        public bool CancellaRuolo(Stampanti.Model.Stampantiruoli itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var dbitem = db.stampantiruoli.FirstOrDefault(z => z.Id == itemdacanc.Id);
                // Same handling as Cancella: a missing row is skipped and the save result is still
                // returned.
                if (dbitem != null) db.stampantiruoli.Remove(dbitem);

                return GestioneDB.Salvadati(db);
            }
        }
        public ObservableCollection<Risorse> GetRisorse()
        {
            ObservableCollection<Risorse> res = new ObservableCollection<Risorse>();
            res.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads the facility so bridator Descrizione can be read below; only resources
                // whose type is "R" are returned.
                foreach (var dbitem in db.risorse.Include("strutturericettive")
                 .Where(x => x.tipologierisorse.Tipo == "R"))
                {
                    Risorse ris = new Risorse();
                    GestioneDB.CopiaProprieta(dbitem, ris);
                    // Struttura holds the facility's description rather than its number, read
                    // through the included navigation.
                    ris.Struttura = dbitem.strutturericettive.Descrizione;
                    res.Add(ris);
                }
            }
            return res;
        }
        public ObservableCollection<Tabelle> GetArticoli()
        {
            ObservableCollection<Tabelle> art = new ObservableCollection<Tabelle>();
            art.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only articles whose htlTipoServizio is "S" are listed, mapped to the generic
                // Tabelle shape with Id, Codice and Descrizione.
                foreach (var dbitem in db.articoli.Where(z => z.htlTipoServizio == "S"))
                {
                    Tabelle ris = new Tabelle();
                    ris.Id = dbitem.Id;
                    ris.Codice = dbitem.Codice;
                    ris.Descrizione = dbitem.Descrizione;
                    art.Add(ris);
                }

            }
            return art;
        }
        public ObservableCollection<Stampanti.Model.GruppiMerceologici> GetGruppiMerce()
        {
            ObservableCollection<Stampanti.Model.GruppiMerceologici> Lista = new ObservableCollection<Stampanti.Model.GruppiMerceologici>();
            Lista.Clear();
            // This empty group is the blank choice; its null Descrizione sorts before any text in
            // the OrderBy below, so it stays at the top.
            Lista.Add(new GruppiMerceologici());
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var dbitem in db.gruppimerce)
                {
                    Stampanti.Model.GruppiMerceologici ris = new GruppiMerceologici();
                    GestioneDB.CopiaProprieta(dbitem, ris);
                    ris.Id = dbitem.Id;
                    Lista.Add(ris);

                }
            }
            // Groups with equal descriptions keep their database order, because OrderBy is a
            // stable sort.
            ObservableCollection<Stampanti.Model.GruppiMerceologici> ListaOrdinata = new ObservableCollection<Model.GruppiMerceologici>(Lista.OrderBy(o => o.Descrizione));


            return ListaOrdinata;
        }
    }
}
