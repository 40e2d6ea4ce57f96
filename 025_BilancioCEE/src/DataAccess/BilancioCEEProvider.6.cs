/*
 * Persists and deletes CEE balance-sheet data through LibreriaDBContext. AggiornaCEE writes a
 * header, its value lines and each line's account rows, saving after every row so each child can
 * take its parent's generated Id. AggiornaNi and AggiornaNiProspetto do the same for note tables
 * and pass their values on to AggiornaNiValori. The deletion methods chain downward:
 * CancellaValoriCEE calls CancellaConti and CancellaNi, and CancellaNi calls CancellaValoriNi,
 * each opening its own context and committing on its own. Each upsert copies properties with
 * CopiaProprieta, creates a row when the model Id is 0 and otherwise updates the row with that Id,
 * then writes the stored Id back onto the model object.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Collections.ObjectModel;
using Microsoft.EntityFrameworkCore;



namespace BilancioCEE.DataAccess
{
    public partial class BilancioCEEProvider
    {
        /// <summary>
        /// Writes a model balance header and, unless swsolotestata is true, its value lines and
        /// their account rows. Each generated Id is written back into the model objects, so a later
        /// call updates these rows instead of inserting them again. Everything runs in one context
        /// but is saved row by row, so if a later save fails, the rows saved before it stay stored.
        /// </summary>
        internal void AggiornaCEE(BilancioCEE.Model.Ceebilancio bilanciocee, bool swsolotestata)
        {
            bool result = true;
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {

                Libreria.Model.ceebilancio itemdarec;
                itemdarec = DNROC.ceebilancio.FirstOrDefault(x => x.Id == bilanciocee.Id);
                // An Id of 0 means a new header. The lookup result is discarded, a fresh entity is
                // created, and it is added below once its properties have been copied.
                if (bilanciocee.Id == 0 ) itemdarec = new Libreria.Model.ceebilancio();


                Libreria.GestioneDB.CopiaProprieta(bilanciocee, itemdarec);
                if (bilanciocee.Id == 0) DNROC.ceebilancio.Add(itemdarec);
                // The header must be saved before bridator lines, because each new line takes
                // itemdarec.Id as bridator parent key.
                result = Libreria.GestioneDB.Salvadati(DNROC);
                if (result)
                {
                    // If Salvadati reported success but the key is still 0, the entity is removed,
                    // saved, added back and saved once more before its Id is read.
                    if (itemdarec.Id == 0)
                    {
                        DNROC.ceebilancio.Remove(itemdarec);
                        DNROC.SaveChanges();
                        DNROC.ceebilancio.Add(itemdarec);
                        Libreria.GestioneDB.Salvadati(DNROC);
                    }
                }
                // The Id is copied back whatever result holds, so the model always receives the
                // entity's current key.
                bilanciocee.Id = itemdarec.Id;

                // With swsolotestata true, only the header is stored and ListaValori is not read.
                if (swsolotestata == false)
                {
                    foreach (var itemv in bilanciocee.ListaValori)
                    {
                        Libreria.Model.ceebilanciovalori itemdarecv;
                        itemdarecv = DNROC.ceebilanciovalori.FirstOrDefault(x => x.Id == itemv.Id);
                        // A line with Id 0 is created. Only new lines get their parent and
                        // taxonomy keys; an existing line keeps both and takes only bridator amount and
                        // notes.
                        if (itemv.Id == 0)
                        {
                            itemdarecv = new Libreria.Model.ceebilanciovalori();
                            itemdarecv.IdCeeBilancio = itemdarec.Id;
                            itemdarecv.IdTassonomia = itemv.IdTassonomia;
                        }
                        // Amount and notes are overwritten for both new and existing lines. For
                        // example, a line with Id 12 gets its Importo replaced but keeps its
                        // stored IdTassonomia.
                        itemdarecv.Importo = itemv.Importo;
                        itemdarecv.Annotazioni = itemv.Annotazioni;

                        if (itemv.Id == 0) DNROC.ceebilanciovalori.Add(itemdarecv);
                        // Each line is saved on bridator own before bridator accounts, because new accounts
                        // read itemv.Id, which is assigned just below.
                        result = Libreria.GestioneDB.Salvadati(DNROC);
                        if (result)
                        {
                            if (itemdarecv.Id == 0)
                            {
                                DNROC.ceebilanciovalori.Remove(itemdarecv);
                                DNROC.SaveChanges();
                                DNROC.ceebilanciovalori.Add(itemdarecv);
                                Libreria.GestioneDB.Salvadati(DNROC);
                            }
                        }
                        itemv.Id = itemdarecv.Id;
                        // Account rows are processed only after their line has been saved, in
                        // ListaConti order, and each is saved separately.
                        foreach (var itemc in itemv.ListaConti)
                        {
                            Libreria.Model.ceebilancioconti itemdarecc;
                            itemdarecc = DNROC.ceebilancioconti.FirstOrDefault(x => x.Id == itemc.Id);
                            // An account row is linked to bridator line only when created. Existing
                            // rows keep their parent and take type, sub-account and amount.
                            if (itemc.Id == 0)
                            {
                                itemdarecc = new Libreria.Model.ceebilancioconti();
                                itemdarecc.IdCeeBilancioValori = itemv.Id;
                            }
                            itemdarecc.Tipo = itemc.Tipo;
                            itemdarecc.IdSottoconto = itemc.IdSottoconto;
                            itemdarecc.Importo = itemc.Importo;



                            if (itemc.Id == 0) DNROC.ceebilancioconti.Add(itemdarecc);
                            result = Libreria.GestioneDB.Salvadati(DNROC);
                            if (result)
                            {
                                if (itemdarecc.Id == 0)
                                {
                                    DNROC.ceebilancioconti.Remove(itemdarecc);
                                    DNROC.SaveChanges();
                                    DNROC.ceebilancioconti.Add(itemdarecc);
                                    Libreria.GestioneDB.Salvadati(DNROC);
                                }
                            }
                            // Writing the Id back makes a repeated call update this row instead of
                            // adding a duplicate.
                            itemc.Id = itemdarecc.Id;
                        }

                    }
                }
            }

        }

        /// <summary>
        /// Deletes all value lines of the current company's balance for the given year, along with
        /// their account rows and note tables. First throws if no header matches IdAziendaCorrente
        /// and esercizio. The children are removed by other methods, each committing in its own
        /// context before this context saves the line deletions, so a failure at that save leaves
        /// the children already deleted.
        /// </summary>
        internal void CancellaValoriCEE(int esercizio)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.ceebilancio ceebilancio;
                ceebilancio = DNROC.ceebilancio.First(x => x.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente && x.Esercizio == esercizio);

                // The query runs when the loop starts. Remove only marks each line for deletion
                // until Salvadati is called below.
                var lista = DNROC.ceebilanciovalori.Where(x => x.IdCeeBilancio == ceebilancio.Id);
                foreach (var item in lista)
                {
                    CancellaConti(item.Id);
                    CancellaNi(item.Id);

                    DNROC.ceebilanciovalori.Remove(item);
                }


                Libreria.GestioneDB.Salvadati(DNROC);

            }


        }


        /// <summary>
        /// Deletes every account row whose IdCeeBilancioValori equals id, all in one save. If no
        /// rows match, nothing is removed.
        /// </summary>
        internal void CancellaConti(int id)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var lista = from Tconti in DNROC.ceebilancioconti where Tconti.IdCeeBilancioValori == id select new { Id = Tconti.Id };
                // Only the Ids are read and materialised. Each entity is then loaded by Id and
                // marked deleted, so the query has finished before any removal.
                var l = lista.ToList();
                foreach (var dest in l)
                {
                    var itemdarec = DNROC.ceebilancioconti.First(x => x.Id == dest.Id);

                    DNROC.ceebilancioconti.Remove(itemdarec);
                }

                Libreria.GestioneDB.Salvadati(DNROC);
            }




        }

        /// <summary>
        /// Removes each matching note table after clearing bridator values. The value deletions commit
        /// in a separate context before this save.
        /// </summary>
        internal void CancellaNi(int id)
        {
            // Rows are matched on IdCeeBilancio equal to the id passed in. They are marked for
            // deletion in this context and removed together at the final save.
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var lista = DNROC.ceebilancioni.Where(x => x.IdCeeBilancio == id);
                foreach (var item in lista)
                {
                    CancellaValoriNi(item.Id);
                    DNROC.ceebilancioni.Remove(item);
                }
                Libreria.GestioneDB.Salvadati(DNROC);
            }

        }

        /// <summary>
        /// Deletes all values whose IdCeeBilancioNI equals id. It reads the Id list first, loads
        /// each value by Id, and commits all the deletions in a single save.
        /// </summary>
        internal void CancellaValoriNi(int id)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                var lista = from Tvalori in DNROC.ceebilancionivalori where Tvalori.IdCeeBilancioNI == id select new { Id = Tvalori.Id };
                var l = lista.ToList();
                foreach (var dest in l)
                {
                    var itemdarec = DNROC.ceebilancionivalori.First(x => x.Id == dest.Id);

                    DNROC.ceebilancionivalori.Remove(itemdarec);
                }

                Libreria.GestioneDB.Salvadati(DNROC);
            }
        }


        /// <summary>
        /// Returns every note-table profile with bridator prospectuses, copied into fresh model objects.
        /// No filter is applied, so all rows in profilini are read.
        /// </summary>
        internal ObservableCollection<BilancioCEE.Model.Profilini> LeggiProfiliNI()
        {
            ObservableCollection<BilancioCEE.Model.Profilini> listadaritornare = new ObservableCollection<BilancioCEE.Model.Profilini>();

            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each profile is paired with a list of its prospectuses, matched on IdProfiloNi.
                // The whole result is materialised by ToList before any copying.
                var lista = from Tprofili in DNROC.profilini
                            select new
                            {
                                profilo = Tprofili,
                                prospetti = DNROC.profiliniprospetti.Where(Tprospetto => Tprospetto.IdProfiloNi == Tprofili.Id).ToList()
                            };

                foreach (var item in lista.ToList())
                {
                    BilancioCEE.Model.Profilini itemdarc = new BilancioCEE.Model.Profilini();
                    Libreria.GestioneDB.CopiaProprieta(item.profilo, itemdarc);
                    // ListaProspetti is set to a new collection after CopiaProprieta, and it is
                    // filled only with copies of the rows read here.
                    itemdarc.ListaProspetti = new ObservableCollection<BilancioCEE.Model.Profiliniprospetti>();


                    foreach (var itemprosp in item.prospetti)
                    {
                        BilancioCEE.Model.Profiliniprospetti itemdarcprosp= new BilancioCEE.Model.Profiliniprospetti();
                        Libreria.GestioneDB.CopiaProprieta(itemprosp, itemdarcprosp);

                        itemdarc.ListaProspetti.Add(itemdarcprosp);
                    }


                    listadaritornare.Add(itemdarc);

                }


                // Returning inside the using block still disposes the context. The returned
                // objects are model copies, not tracked entities.
                return listadaritornare;
            }


        }

        /// <summary>
        /// Inserts the profile when its Id is 0 and otherwise updates the row with that Id. The
        /// stored Id is written back only when Salvadati succeeded, so after a failed insert the
        /// model keeps Id 0 and another call inserts again.
        /// </summary>
        public void AggiornaProfilo(BilancioCEE.Model.Profilini itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.profilini itemdarecsalv = null;
                if (itemdarec.Id == 0) itemdarecsalv = new Libreria.Model.profilini();
                else
                    itemdarecsalv = DNROC.profilini.FirstOrDefault(z => z.Id == itemdarec.Id);

                Libreria.GestioneDB.CopiaProprieta(itemdarec, itemdarecsalv);

                if (itemdarec.Id == 0) DNROC.profilini.Add(itemdarecsalv);
                bool result = Libreria.GestioneDB.Salvadati(DNROC);
                if (result)
                {
                    // A successful save that left the key at 0 is retried with direct SaveChanges
                    // calls instead of Salvadati.
                    if (itemdarecsalv.Id == 0)
                    {
                        DNROC.profilini.Remove(itemdarecsalv);
                        DNROC.SaveChanges();
                        DNROC.profilini.Add(itemdarecsalv);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = itemdarecsalv.Id;
                }



            }

        }
        
        /// <summary>
        /// Follows the same insert-or-update steps as AggiornaProfilo, applied to a single
        /// prospectus row. No parent key is set here.
        /// </summary>
        internal void AggiornaProfiloNiProspetto(BilancioCEE.Model.Profiliniprospetti itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.profiliniprospetti itemdarecsalv = null;
                if (itemdarec.Id == 0) itemdarecsalv = new Libreria.Model.profiliniprospetti();
                else
                    itemdarecsalv = DNROC.profiliniprospetti.FirstOrDefault(z => z.Id == itemdarec.Id);

                Libreria.GestioneDB.CopiaProprieta(itemdarec, itemdarecsalv);

                if (itemdarec.Id == 0) DNROC.profiliniprospetti.Add(itemdarecsalv);
                bool result = Libreria.GestioneDB.Salvadati(DNROC);
                if (result)
                {
                    if (itemdarecsalv.Id == 0)
                    {
                        DNROC.profiliniprospetti.Remove(itemdarecsalv);
                        DNROC.SaveChanges();
                        DNROC.profiliniprospetti.Add(itemdarecsalv);
                        DNROC.SaveChanges();
                    }
                    itemdarec.Id = itemdarecsalv.Id;
                }



            }

        }


        /// <summary>
        /// Removes the profile and its prospectuses in one save. If the Id is unknown, nothing is
        /// marked and Salvadati is still called.
        /// </summary>
        internal void CancellaProfilo(BilancioCEE.Model.Profilini itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.profilini cancitem = DNROC.profilini.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // Prospectuses matched on IdProfiloNi are marked first, so they are deleted in
                    // the same save as their profile.
                    foreach (var item in DNROC.profiliniprospetti.Where(x=>x.IdProfiloNi== cancitem.Id))
                    {
                        DNROC.profiliniprospetti.Remove(item);
                    }


                    DNROC.profilini.Remove(cancitem);
                }
                Libreria.GestioneDB.Salvadati(DNROC);
            }
        }


        /// <summary>
        /// Removes a single prospectus by Id. If none matches, Salvadati is still called with no
        /// pending changes.
        /// </summary>
        internal void CancellaProfiloProspetto(BilancioCEE.Model.Profiliniprospetti itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.profiliniprospetti cancitem = DNROC.profiliniprospetti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                    DNROC.profiliniprospetti.Remove(cancitem);
                Libreria.GestioneDB.Salvadati(DNROC);
            }
        }

        /// <summary>
        /// Each note table is saved through bridator own context, so earlier tables stay stored if a
        /// later one fails.
        /// </summary>
        internal void AggiornaNi(BilancioCEE.Model.Ceebilancio bilancioCorrente)
        {
            // Note tables are written in ListaProspettiNI order, and the loop checks no result
            // from any of them.
            foreach (var item in bilancioCorrente.ListaProspettiNI)
            {
                AggiornaNiProspetto(item);
            }


        }

        /// <summary>
        /// The note table is saved first so that bridator values can be linked to bridator Id.
        /// </summary>
        internal void AggiornaNiProspetto(BilancioCEE.Model.Ceebilancioni itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // When the Id is 0 a new row is built; otherwise the row with that Id is loaded
                // and then updated.
                Libreria.Model.ceebilancioni itemdarecsalv = null;
                if (itemdarec.Id == 0) itemdarecsalv = new Libreria.Model.ceebilancioni();
                else
                    itemdarecsalv = DNROC.ceebilancioni.FirstOrDefault(z => z.Id == itemdarec.Id);

                Libreria.GestioneDB.CopiaProprieta(itemdarec, itemdarecsalv);

                if (itemdarec.Id == 0) DNROC.ceebilancioni.Add(itemdarecsalv);
                bool result = Libreria.GestioneDB.Salvadati(DNROC);
                if (result)
                {
                    if (itemdarecsalv.Id == 0)
                    {
                        DNROC.ceebilancioni.Remove(itemdarecsalv);
                        DNROC.SaveChanges();
                        DNROC.ceebilancioni.Add(itemdarecsalv);
                        DNROC.SaveChanges();
                    }
                    // The Id is written back only after a successful save. A failed insert
                    // therefore leaves Id 0, and the values below would be linked to 0.
                    itemdarec.Id = itemdarecsalv.Id;
                }
                foreach (var item in itemdarec.ListaValori)
                {
                    // Only values without a parent key take this table's Id, while a value that
                    // already has IdCeeBilancioNI keeps it. Each value is then passed to
                    // AggiornaNiValori.
                    if (item.IdCeeBilancioNI == 0) item.IdCeeBilancioNI = itemdarec.Id;
                    AggiornaNiValori(item);

                }







            }
        }
    }
}
