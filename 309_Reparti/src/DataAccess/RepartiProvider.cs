/*
 * Reads, saves, deletes and merges department records through LibreriaDBContext, copying values
 * between database entities and Model.Reparti with GestioneDB.CopiaProprieta. GetReparti reloads
 * the private cache listaReparti and returns a sorted copy of it. GetGruppo searches only that
 * cache, so it sees whatever the last GetReparti call loaded. Aggiorna, Cancella and Accorpa each
 * open their own context and do not touch the cache. Accorpa moves every reference from one
 * department to another, using raw SQL and then tracked entities, deletes the old department, and
 * ends by running AccorpaServizireparti in a fresh context.
 */
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;


namespace  Reparti.DataAccess
{
    public class RepartiProvider
    {
        /// <summary>
        /// Cache filled only by CaricaDati; until GetReparti has run it is empty and GetGruppo
        /// finds nothing.
        /// </summary>
        private ObservableCollection<Model.Reparti> listaReparti = new ObservableCollection<Model.Reparti>();
        public RepartiProvider()
        {
            
        }


      
        /// <summary>
        /// Rebuilds the cache from scratch, so rows deleted in the database since the last load
        /// drop out.
        /// </summary>
        private void CaricaDati()
        {
            listaReparti.Clear();
            // A model with default values goes first, so callers get an empty choice; it is sorted
            // with the rest in GetReparti.
            listaReparti.Add(new Model.Reparti());
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in db.reparti)
                {
                    Model.Reparti n = new Model.Reparti();
                    // Each entity is copied into a new model, so later edits to the models do not
                    // change tracked entities.
                    GestioneDB.CopiaProprieta(item, n);
                    
                    listaReparti.Add(n);
                }
            }


        }

        public ObservableCollection<Model.Reparti> GetReparti()
        {
            CaricaDati();
            // The returned collection is new, so adding to or removing from it leaves listaReparti
            // unchanged, but it holds the same model objects.
            return new ObservableCollection<Model.Reparti>(listaReparti.OrderBy(o => o.Descrizione).ToList());
        }
        /// <summary>
        /// With nuovo true a new entity is filled from the model and added; otherwise the row with
        /// the model's Id is loaded and overwritten. The result is whatever GestioneDB.Salvadati
        /// returns.
        /// </summary>
        public bool Aggiorna(Model.Reparti itemdarec,bool nuovo)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                reparti n = null;
                if (nuovo)
                {
                    n = new reparti();
                    
                }
                else
                    n = db.reparti.Where(x => x.Id == itemdarec.Id).FirstOrDefault();
                GestioneDB.CopiaProprieta(itemdarec, n);
                // An IdParent of 0 means no parent: it is cleared on both the entity and the
                // caller's model, so the database stores null and the model matches it.
                if (n.IdParent == 0)
                {
                    itemdarec.IdParent = null;
                    n.IdParent = null;
                }
                // Only a new entity needs Add; a loaded one is already tracked and its changes are
                // picked up on save.
                if (nuovo)
                    db.reparti.Add(n);

                return GestioneDB.Salvadati(db);

            }
        }

        public bool Cancella(Model.Reparti itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                reparti n = null;
              
                n = db.reparti.Where(x => x.Id == itemdacanc.Id).FirstOrDefault();
               
                // If no row has this id, nothing is removed, but the save still runs and bridator
                // result is returned.
                if (n != null)
                {
                    db.Remove(n);
                }

                return GestioneDB.Salvadati(db);



            }
        }

        /// <summary>
        /// Returns null when the id is not in the cache.
        /// </summary>
        internal Model.Reparti GetGruppo(int id)
        {
            return listaReparti.Where(x => x.Id == id).FirstOrDefault();
        }

        /// <summary>
        /// Steps run in order: raw updates on eight tables, merge of raccordihotelmovimenti,
        /// pacchettiaddebiti and servizireparti, a save, deletion of the old department, then
        /// AccorpaServizireparti.
        /// </summary>
        internal void Accorpa(int idelementodaaccorpare, int idelementonuovo)
        {
            string sql;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws if no department has this id, so nothing is updated in that case.
                reparti daelim=db.reparti.Where(x=>x.Id== idelementodaaccorpare).First();
                // The context's own connection runs the raw commands; one command object is reused
                // and its parameters are cleared after each statement so the next Add does not
                // repeat the same names.
                var connection = db.Database.GetDbConnection();
                connection.Open();
                using (var command = connection.CreateCommand())
                {

                    // Each statement moves every row pointing at the old id to the new id, e.g.
                    // rows with idreparto 7 become 12 when merging 7 into 12.
                    sql = $"Update addebiti set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();



                    sql = $"Update cassadettaglio set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();
                   
                    
                    
                    sql = $"Update prenotazioniaddebiti set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();
                    
                    
                    
                    sql = $"Update scontisupplementi set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();
                   
                    
                    
                    sql = $"Update prenotazionicontireparti set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();
                    
                    
                    
                    sql = $"Update risorse set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();

                    // This table names bridator department column idreparti, not idreparto.
                    sql = $"Update ctrhoteladdebiti set idreparti=@idelementonuovo WHERE idreparti = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();

                    sql = $"Update budgethotel set idreparto=@idelementonuovo WHERE idreparto = @idelementodaaccorpare";
                    command.CommandText = sql;
                    command.Parameters.Add(new SqlParameter("@idelementonuovo", idelementonuovo));
                    command.Parameters.Add(new SqlParameter("@idelementodaaccorpare", idelementodaaccorpare));
                    command.ExecuteNonQuery();
                    command.Parameters.Clear();
                    db.SaveChanges();

                }

                // Rows may not end up with the same Tipo twice for a department: an old row is
                // moved only if the new department has none of that Tipo, otherwise it is removed.
                var raccordi = db.raccordihotelmovimenti
                    .Where(tarm => tarm.IdReparto == idelementodaaccorpare)
                    .Select(tarm => new { arm = tarm }).ToList();
                foreach (var item in raccordi)
                {if (db.raccordihotelmovimenti.Where(x => x.Tipo == item.arm.Tipo && x.IdReparto == idelementonuovo).FirstOrDefault() == null)
                        item.arm.IdReparto = idelementonuovo;
                    else
                        db.Remove(item.arm);
                }

                // Attach returns the entry of daelim, already tracked from its load, and Query
                // loads its packages from the database so each can be moved to the new department.
                foreach (var pacchetto in db.Attach(daelim).Collection(c => c.pacchettiaddebiti).Query().ToList())
                {
                    pacchetto.IdReparto = idelementonuovo;
                }

                // Same rule as above, keyed by IdStrutturaRicettiva: at most one row per structure
                // and department.
                var servireparti = db.servizireparti
                                .Where(tsr => tsr.IdReparto == idelementodaaccorpare)
                                .Select(tsr => new { sr = tsr }).ToList();


                foreach (var item in servireparti)
                {
                    if (db.servizireparti.Where(x => x.IdStrutturaRicettiva == item.sr.IdStrutturaRicettiva && x.IdReparto == idelementonuovo).FirstOrDefault() == null)
                        item.sr.IdReparto = idelementonuovo;
                    else
                        db.Remove(item.sr);
                }



                // Moves and removals are saved before the department row is deleted.
                db.SaveChanges();

                // The department is loaded again and removed, then saved separately.
                var item2 = db.reparti.Where(x => x.Id == idelementodaaccorpare).First();
                db.Remove(item2);
                db.SaveChanges();

            }


            // Runs the servizireparti pass again in a new context, against the already saved
            // state.
            AccorpaServizireparti(idelementodaaccorpare, idelementonuovo);
        }

        /// <summary>
        /// For each row still pointing at the old id, moves it to the new id unless the same
        /// structure already has a row there, in which case it is removed. Saving once at the end
        /// commits both.
        /// </summary>
        private void AccorpaServizireparti(int idelementodaaccorpare, int idelementonuovo)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var servireparti = db.servizireparti
                                .Where(tsr => tsr.IdReparto == idelementodaaccorpare)
                                .Select(tsr => new { sr = tsr }).ToList();


                foreach (var item in servireparti)
                {
                    if (db.servizireparti.Where(x => x.IdStrutturaRicettiva == item.sr.IdStrutturaRicettiva  && x.IdReparto == idelementonuovo ).FirstOrDefault() == null)
                        item.sr.IdReparto = idelementonuovo;
                    else
                        db.Remove(item.sr);
                }
                db.SaveChanges();
            }
        }
    }

}
