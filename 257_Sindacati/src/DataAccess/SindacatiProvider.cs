/*
 * Loads union records with their profiles from the database into observable view objects, and
 * writes single unions or profiles back. GetSindacati refills one shared collection and returns
 * it, so every caller holds the same instance. The save methods copy view fields onto a new or
 * looked-up entity, then pass the context to GestioneDB.Salvadati and report its result. After a
 * successful save they copy the entity's Id back onto the view object.
 */
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using Sindacati.Model;
using System.Collections.ObjectModel;
using System.Linq;

namespace Sindacati.DataAccess
{

    /// <summary>
    /// Maps between Libreria.Model entities and the Sindacati.Model view objects; every method
    /// opens bridator own LibreriaDBContext, so no entity stays tracked between calls.
    /// </summary>
    public class SindacatiProvider
    {
        /// <summary>
        /// Created once and reused, so a UI bound to it sees each reload without rebinding.
        /// </summary>
        private ObservableCollection<Sindacati.Model.Sindacati> listaSindacati
                = new ObservableCollection<Sindacati.Model.Sindacati>();

        public SindacatiProvider()
        {

        }
        /// <summary>
        /// Clears the shared list before filling it, so repeated loads do not duplicate entries.
        /// </summary>
        private void CaricaDati()
        {
            listaSindacati.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Include loads each union's profiles in the same query, so the inner loop can
                // read them after mapping.
                var listadati = db.sindacati.Include("sindacatiprofili");
                foreach (var dato in listadati)
                {
                    Sindacati.Model.Sindacati elem = new Model.Sindacati();
                    elem.Id = dato.Id;
                    elem.Descrizione = dato.Descrizione;
                    elem.Iban = dato.Iban;
                    elem.Indirizzo = dato.Indirizzo;
                    elem.CodiceComune = dato.CodiceComune;
                    elem.CodiceUniemens = dato.CodiceUniemens;
                    elem.CodiceUniemensRS = dato.CodiceUniemensRS;
                    // Each view object gets a fresh profile collection that holds only copies of
                    // the profile fields.
                    elem.Profili = new ObservableCollection<SindacatiProfili>();
                    foreach (var profilo in dato.sindacatiprofili)
                    {
                        SindacatiProfili el1 = new SindacatiProfili();
                        el1.Id = profilo.Id;
                        el1.Descrizione = profilo.Descrizione;
                        el1.TipoCalcolo = profilo.TipoCalcolo;
                        el1.Valore = profilo.Valore;
                        el1.swForzaMensilitaAggiuntive = profilo.swForzaMensilitaAggiuntive;
                        elem.Profili.Add(el1);
                    }
                    listaSindacati.Add(elem);
                }
            }
        }
        /// <summary>
        /// Reloads from the database on every call instead of returning a cached result.
        /// </summary>
        public ObservableCollection<Sindacati.Model.Sindacati> GetSindacati()
        {
            CaricaDati();
            return listaSindacati;
        }
        /// <summary>
        /// Whether to insert is decided by the nuovo flag, not by the Id value.
        /// </summary>
        public bool Aggiorna(Sindacati.Model.Sindacati itemdarec, bool nuovo)
        {
            System.Boolean ret;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.sindacati cm = null;
                if (nuovo)
                { cm = new Libreria.Model.sindacati(); }
                else
                { cm = db.sindacati.Where(z => z.Id == itemdarec.Id).FirstOrDefault<Libreria.Model.sindacati>(); }
                cm.Descrizione = itemdarec.Descrizione;
                cm.Iban = itemdarec.Iban;
                cm.Indirizzo = itemdarec.Indirizzo;
                cm.CodiceComune = itemdarec.CodiceComune;
                cm.CodiceUniemens = itemdarec.CodiceUniemens;
                cm.CodiceUniemensRS = itemdarec.CodiceUniemensRS;
                // Only a new entity needs Add; a queried one is already tracked, so its changed
                // fields are saved directly.
                if (nuovo) db.sindacati.Add(cm);
                ret = GestioneDB.Salvadati(db);
                // The Id is copied back only after a successful save, so a new item keeps its old
                // Id if saving fails.
                if (ret) itemdarec.Id = cm.Id;
            }
            return ret;
        }



        /// <summary>
        /// When no row matches the Id, nothing is removed and the result of Salvadati is still
        /// returned.
        /// </summary>
        public bool Cancella(Sindacati.Model.Sindacati itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.sindacati todelete = db.sindacati.Where(z => z.Id == itemdacanc.Id).FirstOrDefault<Libreria.Model.sindacati>();
                if (todelete != null)
                {

                    db.Remove(todelete);


                }
                return GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Treats Id 0 as a new profile. The parent union must already exist in the database, or
        /// First throws.
        /// </summary>
        internal bool AggiornaProfilo(Model.Sindacati itempadre, SindacatiProfili itemdarec)
        {
            System.Boolean ret;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.sindacatiprofili cm = null;
                if (itemdarec.Id==0)
                { cm = new Libreria.Model.sindacatiprofili(); }
                else
                { cm = db.sindacatiprofili.Where(z => z.Id == itemdarec.Id).FirstOrDefault<Libreria.Model.sindacatiprofili>(); }
                cm.Descrizione = itemdarec.Descrizione;
                cm.TipoCalcolo = itemdarec.TipoCalcolo;
                cm.Valore = itemdarec.Valore;
                cm.swForzaMensilitaAggiuntive = itemdarec.swForzaMensilitaAggiuntive;
                // Links the profile to the parent by querying the parent in this context, using
                // the parent view object's Id.
                cm.sindacati = db.sindacati.Where(x => x.Id == itempadre.Id).First<Libreria.Model.sindacati>();
                if (itemdarec.Id == 0) db.sindacatiprofili.Add(cm);
                ret = GestioneDB.Salvadati(db);
                if (ret)
                {
                    // The Id 0 test must run before the next line overwrites Id. For example, a
                    // new profile with Id 0 is added to the parent's list and then gets its saved
                    // Id. An existing one is not added again.
                    if (itemdarec.Id == 0) itempadre.Profili.Add(itemdarec);
                    itemdarec.Id = cm.Id;
                }
            }
            return ret;
        }

        /// <summary>
        /// As in Cancella, a missing row is skipped and the save result is still returned.
        /// </summary>
        internal bool CancellaProfilo(SindacatiProfili itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.sindacatiprofili todelete = db.sindacatiprofili.Where(z => z.Id == itemdacanc.Id).FirstOrDefault<Libreria.Model.sindacatiprofili>();
                if (todelete != null)
                {

                    db.Remove(todelete);


                }
                return GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Replaces the item's profiles with the stored ones. Profili must not be null, and First
        /// throws if no union has this Id.
        /// </summary>
        internal void GetProfili(Model.Sindacati itemdaagg)
        {
            itemdaagg.Profili.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var listadati = db.sindacati.Include("sindacatiprofili").Where(x => x.Id == itemdaagg.Id).First<Libreria.Model.sindacati>();
                {
                    foreach (var profilo in listadati.sindacatiprofili)
                    {
                        SindacatiProfili el1 = new SindacatiProfili();
                        el1.Id = profilo.Id;
                        el1.Descrizione = profilo.Descrizione;
                        el1.TipoCalcolo = profilo.TipoCalcolo;
                        el1.Valore = profilo.Valore;
                        el1.swForzaMensilitaAggiuntive = profilo.swForzaMensilitaAggiuntive;
                        itemdaagg.Profili.Add(el1);
                    }
                }
            }
        }
    }
}
