/*
 * Loads front-office lookup data and hotel account mappings from the Libreria database into the
 * application's own model types, and writes mappings and their documents back. Each method opens
 * its own LibreriaDBContext and disposes it before returning, so no context or tracked entity is
 * shared between calls. Reads go from entity to model through Libreria.GestioneDB.CopiaProprieta,
 * and writes go from model to entity the same way. The save methods treat Id 0 as a new row and
 * write the stored Id back onto the caller's model after a successful save, so a second call with
 * the same object updates instead of inserting.
 */
using System.Collections.ObjectModel;
using System.Linq;
using System;
using Libreria;
using AcquisizioneFrontOffice.Model;
namespace AcquisizioneFrontOffice.DataAccess
{
    public partial class AcquisizioneFrontOfficeProvider
    {
        public ObservableCollection<Model.Risorse> CaricaCamere()
        {
            ObservableCollection<Model.Risorse> listarecord = new ObservableCollection<Model.Risorse>();

            Model.Risorse recordhotel = new Model.Risorse();
            using (var dbhotel = new Libreria.DataContext.LibreriaDBContext())
            {
                // Inner join on the resource type: a resource whose IdTipologieRisorse matches no
                // type row is dropped, and only types with Tipo "C" are kept. ToList runs the
                // query while the context is still open.
                var listarecordCamere = (from Trisorse in dbhotel.risorse
                                   join tr in dbhotel.tipologierisorse on Trisorse.IdTipologieRisorse equals tr.Id
                                   where tr.Tipo == "C"
                                   select new { risora = Trisorse }).ToList();

                foreach (var item in listarecordCamere)
                {
                    // A fresh model is made for each row; reusing one instance would fill the
                    // collection with references to a single object holding the last row's values.
                    recordhotel = new AcquisizioneFrontOffice.Model.Risorse();

                    Libreria.GestioneDB.CopiaProprieta(item.risora, recordhotel);
                    listarecord.Add(recordhotel);

                }

            }

            return listarecord;
        }
        public ObservableCollection<Model.Tipiincassi> CaricaTipiIncassi()
        {
            ObservableCollection<Model.Tipiincassi> listarecord = new ObservableCollection<Model.Tipiincassi>();

            Model.Tipiincassi recordhotel = new Model.Tipiincassi();

            using (var dbhotel = new Libreria.DataContext.LibreriaDBContext())
            {
                // The table is enumerated directly, so the query runs only while the context is
                // alive; the loop has to finish inside the using block.
                foreach (var item in dbhotel.tipiincassi)
                {
                    recordhotel = new AcquisizioneFrontOffice.Model.Tipiincassi();
                    Libreria.GestioneDB.CopiaProprieta(item, recordhotel);


                    listarecord.Add(recordhotel);
                }

                
            }

            return listarecord;
        }

        public ObservableCollection<Model.SettoriAttivita> GetSettoriAttivita()
        {
            ObservableCollection<Model.SettoriAttivita> listarecord = new ObservableCollection<Model.SettoriAttivita>();


            listarecord.Clear();
            SettoriAttivita recordhotel = new Model.SettoriAttivita();
            // The first entry is an empty SettoriAttivita, so the result holds one more item than
            // the table; with three sectors stored, Count is 4 and index 0 is the blank entry.
            listarecord.Add(recordhotel);

            using (var dbhotel = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (var item in dbhotel.settoriattivita)
                {

                    recordhotel = new AcquisizioneFrontOffice.Model.SettoriAttivita();


                    // Only these four fields are carried over by hand; any other column of
                    // settoriattivita stays at its default in the model.
                    recordhotel.Id = item.Id;
                    recordhotel.Codice = item.Codice;
                    recordhotel.Descrizione = item.Descrizione;
                    recordhotel.swPredefinito = item.swPredefinito;


                    listarecord.Add(recordhotel);
                }


            }

            return listarecord;
        }

        internal Obvitix GetObviTix()
        {
            var righedr = new Obvitix();
            Libreria.Model.obvitix righedrmodel;

            using (var dbgest = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only the row with Id 1 is read.
                righedrmodel = dbgest.obvitix.FirstOrDefault(x => x.Id == 1);

                // When that row is missing, a default with Id 1 and today's date is built in
                // memory only; it is never added to the context, so nothing is written to the
                // database.
                if (righedrmodel == null)
                {
                    righedrmodel = new Libreria.Model.obvitix();
                    righedrmodel.Id = 1;
                    righedrmodel.DataLavoro = DateTime.Today;
                }

                

                Libreria.GestioneDB.CopiaProprieta(righedrmodel, righedr);

            }
            return righedr;
        }

        /// <summary>
        /// Returns only the mappings of the given property, each with bridator own documents and
        /// movements copied into fresh lists, sorted by Codice.
        /// </summary>
        internal ObservableCollection<Model.Raccordihotel> LeggiRaccordi(Strutturericettive StrutturaCorrente,
            ObservableCollection<LibreriaContabilita.Model.Causalicontabili> listaCausali)
        {
            ObservableCollection<Model.Raccordihotel> listarecordDr = new ObservableCollection<Model.Raccordihotel>();

            using (var dbhotel = new Libreria.DataContext.LibreriaDBContext())
            {
                // One query loads each mapping of the current property together with its documents
                // and movements, matched by IdRaccordoHotel, and materialises everything before
                // the context is disposed.
                var listarecord = (from Tracc in dbhotel.raccordihotel
                                   where Tracc.IdStrutturaRicettiva == StrutturaCorrente.Id
                                   select new { raccordo = Tracc, documenti = (from Tdoc in dbhotel.raccordihoteldocumenti where Tdoc.IdRaccordoHotel == Tracc.Id select Tdoc).ToList(), movimenti = (from Tmov in dbhotel.raccordihotelmovimenti where Tmov.IdRaccordoHotel == Tracc.Id select Tmov).ToList() }).ToList();

                Model.Raccordihotel recordhotelDr = null;
                foreach (var item in listarecord)
                {

                    recordhotelDr = new AcquisizioneFrontOffice.Model.Raccordihotel();
                    recordhotelDr.ListaDocumenti = new ObservableCollection<AcquisizioneFrontOffice.Model.Raccordihoteldocumenti>();
                    recordhotelDr.ListaMovimenti = new ObservableCollection<AcquisizioneFrontOffice.Model.Raccordihotelmovimenti>();

                    Libreria.GestioneDB.CopiaProprieta(item.raccordo, recordhotelDr);

                    foreach (var doc in item.documenti)
                    {
                        Model.Raccordihoteldocumenti documento = new AcquisizioneFrontOffice.Model.Raccordihoteldocumenti();
                        Libreria.GestioneDB.CopiaProprieta(doc, documento);
                        // A document with a non-zero accounting reason id shows the Codice of that
                        // reason from listaCausali; First throws if no entry has that Id, so
                        // listaCausali must contain every referenced reason. Otherwise the stored
                        // text CausaleContabile is shown as is.
                        if (!documento.IdCausaleContabile.IsNullOrZero())
                            documento.Causale = listaCausali.First(x => x.Id == documento.IdCausaleContabile).Codice;
                        else
                            documento.Causale = documento.CausaleContabile;
                        recordhotelDr.ListaDocumenti.Add(documento);
                    }
                    foreach (var mov in item.movimenti)
                    {
                        var movimento = new AcquisizioneFrontOffice.Model.Raccordihotelmovimenti();
                        Libreria.GestioneDB.CopiaProprieta(mov, movimento);
                        recordhotelDr.ListaMovimenti.Add(movimento);
                    }
                    listarecordDr.Add(recordhotelDr);

                }

            }

            // Sorting happens in memory after the load, and a new collection is returned instead
            // of the one built above.
            return new ObservableCollection<Model.Raccordihotel>(listarecordDr.OrderBy(x => x.Codice));
        }

        internal void AggiornaRaccordo(Raccordihotel itemdarec)
        {
            using var dbhotel = new Libreria.DataContext.LibreriaDBContext();

            Libreria.Model.raccordihotel dbRecord = null;
            // Id 0 marks a new mapping; any other value looks up the stored row by Id.
            if (itemdarec.Id == 0)
                dbRecord = new Libreria.Model.raccordihotel();
            else
                dbRecord = dbhotel.raccordihotel.FirstOrDefault(z => z.Id == itemdarec.Id);

            Libreria.GestioneDB.CopiaProprieta(itemdarec, dbRecord);

            // Only a new entity needs Add; an existing row is already tracked by the context from
            // the lookup, so the copied values are saved as an update.
            if (itemdarec.Id == 0)
                dbhotel.raccordihotel.Add(dbRecord);

            var result = Libreria.GestioneDB.Salvadati(dbhotel);

            if (result)
            {
                // If the save succeeded but the entity still has Id 0, it is removed and added
                // again with two further SaveChanges calls before dbRecord.Id is read.
                if (dbRecord.Id == 0)
                {
                    dbhotel.Remove(dbRecord);
                    dbhotel.SaveChanges();
                    dbhotel.raccordihotel.Add(dbRecord);
                    dbhotel.SaveChanges();
                }

                // Writing the Id back means a repeat call with the same object takes the update
                // branch. When Salvadati reports failure, the caller's Id is left as it was.
                itemdarec.Id = dbRecord.Id;
            }
        }

        internal void CancellaRaccordo(Raccordihotel itemdacanc)
        {
            using var dbhotel = new Libreria.DataContext.LibreriaDBContext();
            // The mapping's documents and movements are marked for removal before the mapping
            // itself. All removals reach the database together in the single Salvadati call at the
            // end.
            var listaDocumenti = dbhotel.raccordihoteldocumenti.Where(Tdoc => Tdoc.IdRaccordoHotel == itemdacanc.Id).ToList();

            foreach (var item in listaDocumenti)
            {
                dbhotel.Remove(item);
            }

            var listaMovimenti = dbhotel.raccordihotelmovimenti.Where(Tmov => Tmov.IdRaccordoHotel == itemdacanc.Id).ToList();

            foreach (var item in listaMovimenti)
            {
                dbhotel.Remove(item);
            }

            var dbrecord = dbhotel.raccordihotel.FirstOrDefault(z => z.Id == itemdacanc.Id);


            dbhotel.Remove(dbrecord);

            Libreria.GestioneDB.Salvadati(dbhotel);
        }


        /// <summary>
        /// Inserts a document when bridator Id is 0, otherwise updates the stored one, using the same
        /// rules as AggiornaRaccordo.
        /// </summary>
        internal void AggiornaDocumento(Raccordihoteldocumenti itemdarec)
        {
            using (var dbhotel = new Libreria.DataContext.LibreriaDBContext())
            {

                Libreria.Model.raccordihoteldocumenti dbRecord = null;
                // Id 0 inserts a new document row; any other Id loads the stored document so it
                // can be overwritten.
                if (itemdarec.Id == 0)
                    dbRecord = new Libreria.Model.raccordihoteldocumenti();
                else
                    dbRecord = dbhotel.raccordihoteldocumenti.FirstOrDefault(z => z.Id == itemdarec.Id);

                Libreria.GestioneDB.CopiaProprieta(itemdarec, dbRecord);

                if (itemdarec.Id == 0)
                    dbhotel.raccordihoteldocumenti.Add(dbRecord);

                var result = Libreria.GestioneDB.Salvadati(dbhotel);

                if (result)
                {
                    // This is the same re-add step as in AggiornaRaccordo, for a document that
                    // still has Id 0 after saving.
                    if (dbRecord.Id == 0)
                    {
                        dbhotel.Remove(dbRecord);
                        dbhotel.SaveChanges();
                        dbhotel.raccordihoteldocumenti.Add(dbRecord);
                        dbhotel.SaveChanges();
                    }

                    // The caller's document gets the stored Id, so a later call no longer treats
                    // it as new.
                    itemdarec.Id = dbRecord.Id;
                }
            }
        }

    }
}
