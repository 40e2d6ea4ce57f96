/*
 * Reads and writes accounting entry templates, their VAT code rows and their account rows, plus
 * the VAT code list and a company's StrutturaBilancio. Each reader copies database entities into
 * new Model objects inside a short-lived LibreriaDBContext and returns them, mostly as an
 * ObservableCollection. Each writer follows one pattern: Id 0 means insert and any other Id loads
 * the tracked row. The object's properties are then copied over, the context is saved and the
 * generated Id is written back to the caller's object. LeggiModello combines the header with both
 * child readers, and Cancella removes the children before the template.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using Modellicontabili.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;

namespace Modellicontabili.DataAccess
{
    /// <summary>
    /// Each method opens bridator own database context, so entities never outlive a single call.
    /// </summary>
    public class ModellicontabiliProvider
    {
        public ModellicontabiliProvider() { }

        void CaricaDati()
        {

        }

        /// <summary>
        /// Builds a code and description list of every VAT code, copying only Codice and
        /// Descrizione into Tabelle and returning it sorted by Descrizione; for example, rows
        /// described "Zero" and "Esente" come back as "Esente" then "Zero".
        /// </summary>
        internal ObservableCollection<Tabelle> GetCodiciIva()
        {

            var raccolta = new ObservableCollection<Tabelle>();
            IQueryable<codiciiva> queryattuali;
            Tabelle registrazione;

            //Lettura elementi precedenti
            using (var ctx = new LibreriaDBContext())
            {
                queryattuali = from Tcodiva in ctx.codiciiva select Tcodiva;
                // The query is deferred, so it must be enumerated here while the context is open;
                // moving the loop after the using block would read from a disposed context.
                foreach (var r in queryattuali)
                {
                    registrazione = new Tabelle();
                    registrazione.Codice = r.Codice;
                    registrazione.Descrizione = r.Descrizione;

                    raccolta.Add(registrazione);
                }
            }

            //Ordinamento per passaggio dati
            var ordinatolista = new ObservableCollection<Tabelle>(raccolta.OrderBy(o => o.Descrizione).ToList());

            return ordinatolista;
        }

        /// <summary>
        /// Returns every template header sorted by Descrizione, copied through
        /// GestioneDB.CopiaProprieta; ListaIva and ListaConti stay unset here, and only
        /// LeggiModello fills them.
        /// </summary>
        public ObservableCollection<Model.Modellicontabili> GetModellicontabili()
        {
            ObservableCollection<Model.Modellicontabili> raccolta = new ObservableCollection<Model.Modellicontabili>();

            Model.Modellicontabili registrazione;
            using (var ctx = new LibreriaDBContext())
            {
                foreach (modellicontabili d in ctx.modellicontabili)
                {
                    registrazione = new Model.Modellicontabili();
                    GestioneDB.CopiaProprieta(d, registrazione);
                    raccolta.Add(registrazione);
                }
            }
            ObservableCollection<Model.Modellicontabili> ordinatolista = new ObservableCollection<Model.Modellicontabili>(raccolta.OrderBy(o => o.Descrizione).ToList());
            return ordinatolista;
        }

        #region Gestione tabelle 

        /// <summary>
        /// Returns the StrutturaBilancio of the company with this id, or null when no company row
        /// matches.
        /// </summary>
        public int? GetStrutturabilancio(int? idazienda)
        {
            int? result = null;
            aziende record;

            using (var ctx = new LibreriaDBContext())
            {
                record = ctx.aziende.FirstOrDefault(x => (int)x.Id == idazienda);
                if (record != null) result = record.StrutturaBilancio;
            }
            return result;
        }

        #endregion

        #region Gestione modelli

        /// <summary>
        /// Loads a template with bridator VAT codes and account rows; throws if the id does not exist.
        /// </summary>
        internal Model.Modellicontabili LeggiModello(int id)
        {
            var itemletto = new Model.Modellicontabili();

            using (var ctx = new LibreriaDBContext())
            {
                var itemdb = ctx.modellicontabili.First(x => x.Id == id);
                GestioneDB.CopiaProprieta(itemdb, itemletto);
                // Both child lists come from GetModelloIva and GetModelloConti, and each of those
                // opens its own context rather than using this one.
                itemletto.ListaIva = GetModelloIva(id);
                itemletto.ListaConti = GetModelloConti(id);
            }
            return itemletto;
        }

        /// <summary>
        /// Inserts or updates a template header and returns the result of GestioneDB.Salvadati.
        /// </summary>
        public bool Aggiorna(Model.Modellicontabili itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                //Lettura record
                modellicontabili record = null;
                // Id 0 marks an object that was never saved; because the saved Id is written back
                // to itemdarec, a second call with the same object updates the row instead of
                // inserting another.
                if (itemdarec.Id == 0) record = new modellicontabili();
                else record = ctx.modellicontabili.FirstOrDefault(z => z.Id == itemdarec.Id);

                //Copia proprietà
                GestioneDB.CopiaProprieta(itemdarec, record);

                // Only new records are added; an existing record is already tracked and saved by
                // bridator changed properties.
                if (itemdarec.Id == 0) ctx.modellicontabili.Add(record);

                //Salvataggio
                var ret = GestioneDB.Salvadati(ctx);

                //Set id
                itemdarec.Id = (int)record.Id;

                return ret;
            }
        }

        /// <summary>
        /// Deletes the template after bridator VAT codes and account rows; a missing template still
        /// saves and reports the result.
        /// </summary>
        public bool Cancella(Model.Modellicontabili itemdacanc)
        {

            using (var ctx = new LibreriaDBContext())
            {

                var cancitem = ctx.modellicontabili.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // Children are removed first so the template is not left referenced by bridator
                    // rows.
                    foreach (var cancpersonaiva in ctx.modellicontabiliiva.Where(x => x.IdModellicontabili == cancitem.Id))
                    {
                        ctx.modellicontabiliiva.Remove(cancpersonaiva);
                    }
                    foreach (var cancpersonaconti in ctx.modellicontabiliconti.Where(x => x.IdModellocontabili == cancitem.Id))
                    {
                        ctx.modellicontabiliconti.Remove(cancpersonaconti);
                    }
                    // Staging the child deletions and the template deletion in one context lets
                    // the single Salvadati call write them all together.
                    ctx.modellicontabili.Remove(cancitem);
                };
                return GestioneDB.Salvadati(ctx);
            }
        }

        /// <summary>
        /// Returns the VAT code rows of one template sorted by CodiceIva; an id with no rows yields
        /// an empty collection.
        /// </summary>
        internal ObservableCollection<Modellicontabiliiva> GetModelloIva(int idmodello)
        {

            var raccolta = new ObservableCollection<Modellicontabiliiva>();
            Modellicontabiliiva registrazione;
            using (var ctx = new LibreriaDBContext())
            {

                foreach (modellicontabiliiva d in ctx.modellicontabiliiva.Where(a => a.IdModellicontabili == idmodello))
                {
                    registrazione = new Modellicontabiliiva();
                    GestioneDB.CopiaProprieta(d, registrazione);
                    raccolta.Add(registrazione);
                }

            }
            ObservableCollection<Modellicontabiliiva> ordinatolista = new ObservableCollection<Modellicontabiliiva>(raccolta.OrderBy(o => o.CodiceIva).ToList());

            return ordinatolista;
        }

        /// <summary>
        /// Deletes one VAT row by its own Id. First throws if the row is missing, and the change
        /// goes through SaveChanges directly, so no success value comes back.
        /// </summary>
        internal void CancellaModelloIva(int id)
        {
            using (var ctx = new LibreriaDBContext())
            {

                var item = ctx.modellicontabiliiva.First(x => x.Id == id);
                ctx.modellicontabiliiva.Remove(item);
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Uses the same insert-or-update pattern as Aggiorna for one VAT code row, returning the
        /// Salvadati result and writing the generated Id back.
        /// </summary>
        internal bool AggiornaModelloIva(Modellicontabiliiva itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                //Lettura record
                modellicontabiliiva record = null;
                if (itemdarec.Id == 0) record = new modellicontabiliiva();
                else record = ctx.modellicontabiliiva.FirstOrDefault(z => z.Id == itemdarec.Id);

                //Copia proprietà

                GestioneDB.CopiaProprieta(itemdarec, record);

                if (itemdarec.Id == 0) ctx.modellicontabiliiva.Add(record);

                //Salvataggio
                var ret = GestioneDB.Salvadati(ctx);

                //Set id
                itemdarec.Id = (int)record.Id;

                return ret;
            }
        }

        /// <summary>
        /// Inserts or updates one account row; the only difference from AggiornaModelloIva is the
        /// handling of IdPianoConti.
        /// </summary>
        internal bool AggiornaModelloConti(Modellicontabiliconti itemdarec)
        {
            using (var ctx = new LibreriaDBContext())
            {
                //Lettura record
                modellicontabiliconti record = null;
                if (itemdarec.Id == 0) record = new modellicontabiliconti();
                else record = ctx.modellicontabiliconti.FirstOrDefault(z => z.Id == itemdarec.Id);

                //Copia proprietà

                GestioneDB.CopiaProprieta(itemdarec, record);

                // The model uses 0 for no IdPianoConti link, but the database gets null; for
                // example, a row edited with IdPianoConti 0 is saved with null, and
                // GetModelloConti turns that null back into 0.
                if (record.IdPianoConti == 0) record.IdPianoConti = null;

                if (itemdarec.Id == 0) ctx.modellicontabiliconti.Add(record);

                //Salvataggio
                var ret = GestioneDB.Salvadati(ctx);

                //Set id
                itemdarec.Id = (int)record.Id;

                return ret;
            }
        }

        /// <summary>
        /// Works like CancellaModelloIva for account rows: it throws when the Id is missing and
        /// returns nothing.
        /// </summary>
        internal void CancellaModelloConti(int id)
        {
            using (var ctx = new LibreriaDBContext())
            {
                var item = ctx.modellicontabiliconti.First(x => x.Id == id);
                ctx.modellicontabiliconti.Remove(item);
                ctx.SaveChanges();
            }
        }

        /// <summary>
        /// Returns the account rows of one template in the order the query yields them; unlike the
        /// other readers, it applies no sort.
        /// </summary>
        internal ObservableCollection<Modellicontabiliconti> GetModelloConti(int idmodello)
        {

            var raccolta = new ObservableCollection<Modellicontabiliconti>();
            Modellicontabiliconti registrazione;
            using (var ctx = new LibreriaDBContext())
            {
                foreach (modellicontabiliconti d in ctx.modellicontabiliconti.Where(a => a.IdModellocontabili == idmodello))
                {
                    registrazione = new Modellicontabiliconti();
                    GestioneDB.CopiaProprieta(d, registrazione);
                    // Maps a null IdPianoConti to 0, the inverse of the step in
                    // AggiornaModelloConti.
                    if (registrazione.IdPianoConti == null) registrazione.IdPianoConti = 0;
                    raccolta.Add(registrazione);
                }
            }
            ObservableCollection<Modellicontabiliconti> ordinatolista = raccolta;

            return ordinatolista;
        }

        #endregion
    }
}
