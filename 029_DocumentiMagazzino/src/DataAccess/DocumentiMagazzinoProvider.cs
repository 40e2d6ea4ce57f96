/*
 * Reads lookup tables and warehouse documents from LibreriaDBContext into Model objects, gathered
 * in ObservableCollection lists, and writes documents back. Each read method copies rows field by
 * field or through GestioneDB.CopiaProprieta. Most read methods then rebuild the list in a fixed
 * sort order. Aggiorna inserts or updates one document and Cancella deletes one, both through
 * GestioneDB.Salvadati. Aggiorna writes the saved Id back into the caller's object, and later
 * updates or deletes look the row up by that Id.
 */
using System.Collections.ObjectModel;
using System.Linq;
using DocumentiMagazzino.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace DocumentiMagazzino.DataAccess
    {
    /// <summary>
    /// Every method opens and disposes bridator own LibreriaDBContext and returns separate Model
    /// objects, so editing a returned item changes nothing in the database until Aggiorna is
    /// called.
    /// </summary>
    public class DocumentiMagazzinoProvider
        {
        public DocumentiMagazzinoProvider()
            {

            }

        void CaricaDati()
            {



            }


        /// <summary>
        /// Copies Id, Descrizione and TipoLinea from each lineavenditeacquisti row, then returns a
        /// new collection sorted by Id.
        /// </summary>
        public ObservableCollection<Lineavenditeacquisti> GetlnVenditeAcquisti()
            {
            ObservableCollection<Lineavenditeacquisti> result = new ObservableCollection<Lineavenditeacquisti>();
            Lineavenditeacquisti newitem = new Lineavenditeacquisti();

            using (var dbCtx = new LibreriaDBContext())
                {
                foreach (var item in dbCtx.lineavenditeacquisti)
                    {
                    newitem = new Model.Lineavenditeacquisti();
                    newitem.Id = item.Id;
                    newitem.Descrizione = item.Descrizione;
                    newitem.TipoLinea = item.TipoLinea;
                    result.Add(newitem);

                    }


                }

            // OrderBy yields a fresh collection, so callers receive listRitornata and never
            // result.
            ObservableCollection<Lineavenditeacquisti> listRitornata = new ObservableCollection<Lineavenditeacquisti>(result.OrderBy(o => o.Id));

            return listRitornata;

            }

        /// <summary>
        /// The list starts with a blank Causalitrasporto whose Id, Descrizione and swDefault are
        /// all null, so it always holds one more item than the table has rows.
        /// </summary>
        public ObservableCollection<Causalitrasporto> GetCausaliTrasporto()
            {
            ObservableCollection<Model.Causalitrasporto> result = new ObservableCollection<Causalitrasporto>();
            Causalitrasporto newitem = new Causalitrasporto();
            result.Add(newitem);
            using (var dbCtx = new LibreriaDBContext())
                {
                foreach (var item in dbCtx.causalitrasporto)
                    {
                    newitem = new Model.Causalitrasporto();
                    newitem.Id = item.Id;
                    newitem.Descrizione = item.Descrizione;
                    newitem.swDefault = item.swDefault;
                    result.Add(newitem);

                    }


                }

            // The default string comparer puts null first, so the blank item leads. For example,
            // rows "Vendita" and "Reso" give [blank, Reso, Vendita].
            ObservableCollection<Causalitrasporto> listRitornata = new ObservableCollection<Causalitrasporto>(result.OrderBy(o => o.Descrizione));

            return listRitornata;

            }

        /// <summary>
        /// Keeps only stampantiruoli rows whose Tipo equals "SCONTRINO" and returns them in the
        /// order the database yields them, with no sort.
        /// </summary>
        internal ObservableCollection<Stampantiruoli> LeggiRegistratoreCassa()
            {
            ObservableCollection<Model.Stampantiruoli> result = new ObservableCollection<Stampantiruoli>();

            Model.Stampantiruoli newitem;

            using (var dbCtx = new LibreriaDBContext())
                {
                foreach (var item in dbCtx.stampantiruoli.Where(x => x.Tipo == "SCONTRINO"))
                    {
                    newitem = new Model.Stampantiruoli();
                    GestioneDB.CopiaProprieta(item, newitem);
                    result.Add(newitem);
                    }

                }
            return result;
            }

        public ObservableCollection<Causalicontabili> GetCausaliContabili()
            {
            ObservableCollection<Model.Causalicontabili> result = new ObservableCollection<Causalicontabili>();
            Causalicontabili newitem = new Causalicontabili();

            using (var dbCtx = new LibreriaDBContext())
                {

                // An inner join, so a causale with no modellicontabili row matching
                // IdModellicontabili is left out. ToList runs the query before the loop.
                var item = dbCtx.causalicontabili.Join(dbCtx.modellicontabili, causali => causali.IdModellicontabili, modello => modello.Id, (causali, modello) => new { causale = causali, registro = modello.RegistroIVA }).ToList();
                
                foreach (var track in item)
                    {
                    newitem = new Model.Causalicontabili();
                    newitem.Id = track.causale.Id;
                    newitem.Codice = track.causale.Codice;
                    newitem.Descrizione = track.causale.Descrizione;
                    // RegistroIVA comes from the joined model row, not from the causale.
                    newitem.RegistroIVA = track.registro;

                    result.Add(newitem);
                    }


                }
            ObservableCollection<Causalicontabili> listRitornata = new ObservableCollection<Causalicontabili>(result.OrderBy(o => o.Id));

            return listRitornata;
            }

        public ObservableCollection<Documentimagazzino> GetDocumentiMagazzino()
            {
            ObservableCollection<Model.Documentimagazzino> result = new ObservableCollection<Documentimagazzino>();
            Model.Documentimagazzino newitem;

            using (var dbCtx = new LibreriaDBContext())
                {
                foreach (var item in dbCtx.documentimagazzino)
                    {
                    newitem = new Model.Documentimagazzino();
                    GestioneDB.CopiaProprieta(item, newitem);
                    result.Add(newitem);

                    }
                }

            // Documents are returned sorted by Codice.
            ObservableCollection<Documentimagazzino> listRitornata = new ObservableCollection<Documentimagazzino>(result.OrderBy(o => o.Codice));

            return listRitornata;
            }

        /// <summary>
        /// When nuovo is true, a new entity is created and added. Otherwise the existing row is
        /// loaded by itemdarec.Id, so the document must already be stored under that Id. Returns
        /// the result of Salvadati.
        /// </summary>
        public bool Aggiorna(Model.Documentimagazzino itemdarec, bool nuovo)
            {
            using (LibreriaDBContext dbCtx = new LibreriaDBContext())
                {
                Libreria.Model.documentimagazzino item = null;
                if (nuovo)
                    item = new Libreria.Model.documentimagazzino();
                else
                    item = dbCtx.documentimagazzino.FirstOrDefault(z => z.Id == itemdarec.Id);

                // Copies the caller's values onto the entity before saving, for both an insert and
                // an update.
                GestioneDB.CopiaProprieta(itemdarec, item);

                if (nuovo)
                    dbCtx.documentimagazzino.Add(item);

                bool result = GestioneDB.Salvadati(dbCtx);

                if (result)
                    {
                    // If the save succeeded but Id is still 0, the entity is removed and added
                    // again, with a SaveChanges after each step, before its Id is read.
                    if (item.Id == 0)
                        {
                        dbCtx.documentimagazzino.Remove(item);
                        dbCtx.SaveChanges();
                        dbCtx.documentimagazzino.Add(item);
                        dbCtx.SaveChanges();
                        }
                    // Puts the stored Id into the caller's object, so a later Aggiorna with nuovo
                    // false or a Cancella finds the same row.
                    itemdarec.Id = item.Id;
                    }
                return result;
                }
            }

        public bool Cancella(Model.Documentimagazzino itemdacanc)
            {

            using (LibreriaDBContext dbCtx = new LibreriaDBContext())
                {
                // When no row has that Id, nothing is removed, but Salvadati is still called and
                // its result returned.
                var item = dbCtx.documentimagazzino.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (item != null)
                    dbCtx.documentimagazzino.Remove(item);

                return GestioneDB.Salvadati(dbCtx);

                }




            }
        }
    }
