/*
 * Reads and writes shifts and time codes through LibreriaDBContext, turning database rows into the
 * observable model objects the view model binds to, and back again. Every method opens and
 * disposes its own context, so the provider keeps no state between calls. A shift is stored as
 * rows of one table: a header row with IdGPTurni null and detail rows whose IdGPTurni is the
 * header's Id. Loading nests the details under their header, saving replaces a header's details as
 * a whole, and deleting removes the header and its details together.
 */
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Controlli;
using Libreria.DataContext;
using GPTurni.Model;
using Libreria;
using Microsoft.EntityFrameworkCore;

namespace GPTurni.DataAccess
{
    public class GPTurniProvider
    {

        private ObservableCollection<Gpcodiciorario> CaricaListaGPGPCodiciOrario()
        {
            ObservableCollection<Gpcodiciorario> listaGpCodiciOrario
                = new ObservableCollection<Gpcodiciorario>();
            // The list starts with a blank entry whose Id is the default 0, the value
            // AggiornaGPTurni turns into null for a detail row's IdCodiciOrario.
            listaGpCodiciOrario.Add(new Gpcodiciorario());

            using (LibreriaDBContext myDBContext = new LibreriaDBContext())
            {
                // Rows are copied into model objects inside the using block, because the context
                // is disposed when the block ends.
                foreach (Libreria.Model.gpcodiciorario record in myDBContext.gpcodiciorario)
                {
                    Gpcodiciorario gpcodiciorario = new Gpcodiciorario();
                    GestioneDB.CopiaProprieta(record, gpcodiciorario);
                    listaGpCodiciOrario.Add(gpcodiciorario);
                }

            }



            return listaGpCodiciOrario;
        }

        public ObservableCollection<Gpcodiciorario> GetListaGPCodiciOrario()
        {
            return CaricaListaGPGPCodiciOrario();
        }

        private ObservableCollection<GPTurni.Model.GPTurni> CaricaListaGPTurni()
        {
            ObservableCollection<GPTurni.Model.GPTurni> listaGpTurni
            = new ObservableCollection<GPTurni.Model.GPTurni>();




            using (LibreriaDBContext myDBContext = new LibreriaDBContext())
            {

                // All rows are read in one query and then matched in memory. Each header scans the
                // whole list for its details, so the work grows with headers times rows.
                List<Libreria.Model.gpturni> listagpturni = myDBContext.gpturni.ToList();

                // Only rows with IdGPTurni null become top-level entries. A detail row whose
                // IdGPTurni matches no header is not returned.
                foreach (Libreria.Model.gpturni record in listagpturni.Where(z => z.IdGPTurni == null))
                {

                    GPTurni.Model.GPTurni gpturni = new GPTurni.Model.GPTurni();
                    GestioneDB.CopiaProprieta(record, gpturni);


                    // Each header gets a list even when it has no details, so AggiornaGPTurni and
                    // AggiungiRigo can iterate or count it without a null check.
                    gpturni.ListaTurniDettaglio = new ObservableCollection<GPTurni.Model.GPTurni>();


                    // Details are collected in the order the query returned them and are not
                    // sorted by Rigo.
                    foreach (Libreria.Model.gpturni record2 in listagpturni.Where(z => z.IdGPTurni == record.Id))
                    {
                        GPTurni.Model.GPTurni gpturni2 = new GPTurni.Model.GPTurni();
                        GestioneDB.CopiaProprieta(record2, gpturni2);
                        gpturni.ListaTurniDettaglio.Add(gpturni2);
                    }


                    listaGpTurni.Add(gpturni);

                }
            }


            return listaGpTurni;
        }

        public ObservableCollection<GPTurni.Model.GPTurni> GetListaGPTurni()
        {

            return CaricaListaGPTurni();
        }


        public void AggiornaGPTurni(GPTurni.Model.GPTurni Tgpturni)
        {
            using (LibreriaDBContext myDBContext = new LibreriaDBContext())
            {

                Libreria.Model.gpturni record =
                    myDBContext.gpturni.FirstOrDefault(z => z.Id == Tgpturni.Id);

                // When no row has that Id, as for a new shift with Id 0, a row is inserted;
                // otherwise the existing header is updated in place.
                if (record == null)
                {
                    record = new Libreria.Model.gpturni();

                    myDBContext.gpturni.Add(record);
                }
                else
                {
                    // All old detail rows are removed and then rebuilt from ListaTurniDettaglio
                    // below, so a row deleted in memory disappears and the remaining rows are
                    // inserted again.
                    foreach (Libreria.Model.gpturni item in myDBContext.gpturni.Where(z => z.IdGPTurni == Tgpturni.Id))
                        myDBContext.gpturni.Remove(item);
                }


                GestioneDB.CopiaProprieta(Tgpturni, record);

                // ListaTurniDettaglio must not be null here; NuovoGPTurni and CaricaListaGPTurni
                // both set it.
                foreach (GPTurni.Model.GPTurni riga1 in Tgpturni.ListaTurniDettaglio)
                {
                    Libreria.Model.gpturni record2 = new Libreria.Model.gpturni();
                    GestioneDB.CopiaProprieta(riga1, record2);
                    // Each detail is bound to the Id passed in with the header, whatever the
                    // detail's own IdGPTurni holds.
                    record2.IdGPTurni = Tgpturni.Id;
                    // A value of 0 means no time code was chosen (for example, the blank entry of
                    // GetListaGPCodiciOrario), and it is stored as null.
                    if (record2.IdCodiciOrario == 0)
                        record2.IdCodiciOrario = null;
                    myDBContext.gpturni.Add(record2);
                }




                // The header, the removals and the new details are all written in a single
                // SaveChanges.
                myDBContext.SaveChanges();


                // The saved header's Id is copied back to the model, so after a new shift is saved
                // its Id is no longer 0. CanAggiungiRigo and CanCancellaGPTurni then allow their
                // commands.
                Tgpturni.Id = record.Id;
            }
        }

        public void CancellaGPTurni(GPTurni.Model.GPTurni TGPCodiciOrario)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Header and all bridator detail rows are removed together in one save.
                List<Libreria.Model.gpturni> ml = db.gpturni.Where
                    (z => z.Id == TGPCodiciOrario.Id
                    || z.IdGPTurni == TGPCodiciOrario.Id).ToList();


                foreach (Libreria.Model.gpturni _item in ml)
                {
                    db.gpturni.Remove(_item);
                }
                // If no row has the Id, the list is empty and nothing is deleted.
                db.SaveChanges();
            }
        }

    }
}
