/*
 * Reads and writes budget data through LibreriaDBContext: chart-of-accounts structures, budget
 * headers, the sub-accounts and values linked to a header, and ledger amounts for one sub-account.
 * Each method opens and disposes its own context, so calls share no state and need no set order.
 * Read methods copy database entities into model objects with GestioneDB.CopiaProprieta and return
 * them as ObservableCollections. The Aggiorna methods copy the other way and save through
 * GestioneDB.Salvadati, treating Id 0 as a new row. CancellaBudget removes a header's sub-accounts
 * and values before the header itself.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using BudgetContabilita.DataAccess;
using BudgetContabilita.Model;
using Microsoft.EntityFrameworkCore;
using System.Data.Common;
using LibreriaContabilita.Model;

namespace BudgetContabilita.DataAccess
{
    /// <summary>
    /// Has no fields, so an instance carries nothing between calls and each method stands on its
    /// own context.
    /// </summary>
    public class BudgetContabilitaProvider
    {


        public  BudgetContabilitaProvider()
        {
           
        }

       
        private void CaricaDati()
        {
           

       
        }

       


        /// <summary>
        /// Returns only pianoconti rows whose TipoLivello is null, each copied into a new
        /// Pianoconti. Rows with any TipoLivello value are left out, and the result is empty when
        /// none match.
        /// </summary>
        public ObservableCollection<Pianoconti> GetStrutture()
        {
            var risp = new ObservableCollection<Pianoconti>();

            IQueryable<pianoconti> pdc;

            Pianoconti o;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                

                pdc = from Tpdc in db.pianoconti
                         where Tpdc.TipoLivello == null
                         select Tpdc;
         

                // The query runs when this loop enumerates it, so the loop has to stay inside the
                // using block; after the context is disposed the query could no longer reach the
                // database.
                foreach (var item in pdc)
                {
                    o = new Pianoconti();
                    GestioneDB.CopiaProprieta(item, o);
                    risp.Add(o);
                 }
            }
            return risp;
        }

        /// <summary>
        /// Returns every budgetcontab row with no filter or ordering, each copied into a new
        /// Budgetcontab.
        /// </summary>
        internal ObservableCollection<Budgetcontab> LeggiTabellaBudget()
        {
            ObservableCollection<Budgetcontab> risp = new ObservableCollection<Budgetcontab>();

            IQueryable<Libreria.Model.budgetcontab> pdc;

            Budgetcontab o;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                pdc = from Ttab in db.budgetcontab
                      select Ttab;


                foreach (var item in pdc)
                {
                    o = new Budgetcontab();
                    GestioneDB.CopiaProprieta(item, o);
                    risp.Add(o);
                }

            }
            return risp;
        }

        /// <summary>
        /// Sub-accounts linked to the budget header with the given id, with the code of their
        /// structure and the description of their sub-account.
        /// </summary>
        internal ObservableCollection<Budgetcontabconti> LeggiBudgetSottoconti(int id)
        {
            ObservableCollection<Budgetcontabconti> risp = new ObservableCollection<Budgetcontabconti>();

            Budgetcontabconti o;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The anonymous projection fetches the structure code and sub-account description
                // through the navigation properties in the same query as the row. This avoids a
                // second lookup per row.
                var pdc = from Ttab in db.budgetcontabconti
                          where Ttab.IdBudgetContab == id
                          select new { Ttab, Ttab.pianoconti.Codice, Ttab.schedecontabili.Descrizione };

                foreach (var item in pdc)
                {
                    o = new Budgetcontabconti();
                    // CopiaProprieta fills only the row's own fields, so the two display fields
                    // taken from the projection are set by hand afterwards.
                    GestioneDB.CopiaProprieta(item.Ttab, o);
                    o.CodiceStruttura = item.Codice;
                    o.DescrizioneSottoconto = item.Descrizione;
                    risp.Add(o);
                }
            }
            return risp;
        }

        /// <summary>
        /// Returns the value rows of the budget header with the given id, or an empty collection
        /// when that header has none.
        /// </summary>
        internal ObservableCollection<Budgetcontabvalori> LeggiBudgetValori(int id)
        {
            ObservableCollection<Budgetcontabvalori> risp = new ObservableCollection<Budgetcontabvalori>();

            IQueryable<budgetcontabvalori> pdc;

            Budgetcontabvalori o;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                pdc = from Ttab in db.budgetcontabvalori
                      where Ttab.IdBudgetContab == id
                      select Ttab;


                foreach (var item in pdc)
                {
                    o = new Budgetcontabvalori();
                    GestioneDB.CopiaProprieta(item, o);
                    risp.Add(o);
                }

            }
            return risp;
        }

        internal void AggiornaBudget(Budgetcontab itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.budgetcontab itemcoda = null;
                // Id 0 marks an object that has never been saved, so a fresh entity is built. Any
                // other Id loads the existing row so that the copy updates it.
                if (itemdarec.Id == 0)
                    itemcoda = new Libreria.Model.budgetcontab();
                else
                    itemcoda = db.budgetcontab.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, itemcoda);
                // Only a new entity needs Add. A loaded entity is already tracked by the context,
                // so the copied changes are picked up on save.
                if (itemdarec.Id == 0)
                    db.budgetcontab.Add(itemcoda);

                bool risp = GestioneDB.Salvadati(db);

                // The Id is written back only when Salvadati reports success. After a failed
                // insert the caller's Id stays 0, and a later call with the same object tries an
                // insert again.
                if (risp)
                    itemdarec.Id = itemcoda.Id;


            }
        }

        /// <summary>
        /// Deletes a budget header together with its sub-account and value rows. An Id with no
        /// matching header leaves the database unchanged.
        /// </summary>
        public void CancellaBudget(Budgetcontab itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.budgetcontab cancitem = db.budgetcontab.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // Remove only marks entities as deleted in the context. The children and the
                    // header therefore go to the database together in the single Salvadati call
                    // below, with the children removed first.
                    foreach (var item in db.budgetcontabconti.Where(x => x.IdBudgetContab == cancitem.Id))
                    {
                        db.budgetcontabconti.Remove(item);
                    }

                    foreach (var item in db.budgetcontabvalori.Where(x => x.IdBudgetContab == cancitem.Id))
                    {
                        db.budgetcontabvalori.Remove(item);
                    }

                    db.budgetcontab.Remove(cancitem);
                }
                // Runs even when no header was found, in which case the context has nothing
                // pending to save.
                GestioneDB.Salvadati(db);
            }
        }


        /// <summary>
        /// Same insert-or-update pattern as AggiornaBudget, applied to a budgetcontabconti row.
        /// </summary>
        internal void AggiornaBudgetSottoconto(Budgetcontabconti itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.budgetcontabconti itemcoda = null;
                if (itemdarec.Id == 0)
                    itemcoda = new Libreria.Model.budgetcontabconti();
                else
                    itemcoda = db.budgetcontabconti.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, itemcoda);
                if (itemdarec.Id == 0)
                    db.budgetcontabconti.Add(itemcoda);

                bool risp = GestioneDB.Salvadati(db);

                if (risp)
                    itemdarec.Id = itemcoda.Id;


            }

        }

        /// <summary>
        /// Deletes one sub-account row by Id. An unknown Id only leads to a save with no changes.
        /// </summary>
        public void CancellaBudgetSottoconto(Budgetcontabconti itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.budgetcontabconti cancitem = db.budgetcontabconti.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                    db.budgetcontabconti.Remove(cancitem);

                GestioneDB.Salvadati(db);

            }

        }


       /// <summary>
       /// Reads the debit and credit amounts posted to one sub-account in one fiscal year, using
       /// raw SQL through the context's connection.
       /// </summary>
       public ObservableCollection<ListaEC> GetListaEC(int EsercizioFiltro, int idscheda)
        {
            var risp = new ObservableCollection<ListaEC>();

            string query;


            ListaEC o;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
               
                query = String.Format("select primanota.DataRegistrazione, ImportoDare, ImportoAvere from primanotaconti ");
                query += "inner join primanota on primanota.id = primanotaconti.IdPrimaNota "; 
                query += "inner join causalicontabili on causalicontabili.Id = primanota.IdCausaleContabile ";
                query += "inner join modellicontabili on modellicontabili.id = causalicontabili.IdModellicontabili ";
                // The company filter comes from InfoGlobali.IdAziendaCorrente, not from a
                // parameter, so results always belong to the current company.
                query += "where primanota.IdAzienda = @idazienda and primanota.Esercizio = @esercizio ";
                // Only lines with TipoConto 'G' and IdScheda equal to idscheda are read, and
                // movements whose accounting model has TipoModello 'BC' or 'PP' are excluded.
                query += "      and primanotaconti.TipoConto = 'G' and primanotaconti.IdScheda = @idsottoconto ";
                query += "      and modellicontabili.TipoModello <> 'BC' and modellicontabili.TipoModello <> 'PP' ";

                using (DbCommand command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = query;
                    command.Parameters.Add(Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                    command.Parameters.Add(Varie.ImpostaParametro("@esercizio", EsercizioFiltro, System.Data.DbType.Int32));
                    command.Parameters.Add(Varie.ImpostaParametro("@idsottoconto", idscheda, System.Data.DbType.Int32));
                    // A command built directly on the connection does not open it, so the context
                    // opens the connection before ExecuteReader is called.
                    db.Database.OpenConnection();

                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            o = new ListaEC();

                            // The query does not select IdScheda, so the value passed in is stored
                            // on each row.
                            o.IdScheda = idscheda;
                            o.DataRegistrazione = (DateTime)result["DataRegistrazione"];
                            // Either amount column may be NULL on a row. A NULL leaves the
                            // property at bridator default value instead of failing on the cast.
                            // DataRegistrazione is cast with no such check, so a NULL date throws.
                            if (result["ImportoDare"] != DBNull.Value)
                                o.ImportoDare = (decimal)result["ImportoDare"];

                            if (result["ImportoAvere"] != DBNull.Value)
                                o.ImportoAvere = (decimal)result["ImportoAvere"];

                            risp.Add(o);
                        }
                        result.Close();
                    }
                }
            
                // The SQL has no ORDER BY, so rows are sorted by date in memory into a new
                // collection. If the second row read has an earlier date than the first, it is
                // returned first.
                risp =  new ObservableCollection<ListaEC>(risp.OrderBy(o => o.DataRegistrazione));

            }
            return risp;
        }

        /// <summary>
        /// Same insert-or-update pattern as AggiornaBudget, applied to a budgetcontabvalori row.
        /// </summary>
        internal void AggiornaBudgetvalori(Budgetcontabvalori itemdarec)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.budgetcontabvalori itemcoda = null;
                if (itemdarec.Id == 0)
                    itemcoda = new Libreria.Model.budgetcontabvalori();
                else
                    itemcoda = db.budgetcontabvalori.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, itemcoda);
                if (itemdarec.Id == 0)
                    db.budgetcontabvalori.Add(itemcoda);

                bool risp = GestioneDB.Salvadati(db);

                if (risp)
                    itemdarec.Id = itemcoda.Id;


            }
        }

        /// <summary>
        /// Deletes one value row by Id. An unknown Id only leads to a save with no changes.
        /// </summary>
        public void CancellaBudgetValori(Budgetcontabvalori itemdacanc)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                Libreria.Model.budgetcontabvalori itemcoda = db.budgetcontabvalori.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (itemcoda != null) db.budgetcontabvalori.Remove(itemcoda);

                GestioneDB.Salvadati(db);

            }
        }

    }

   

}
