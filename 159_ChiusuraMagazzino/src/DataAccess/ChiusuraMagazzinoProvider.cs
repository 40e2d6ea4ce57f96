/*
 * Maintains stock rows (giacenze) keyed by article-deposit, exercise year and sezionale; each
 * method opens its own database context and saves once at the end. AggiornaGiacenze first runs
 * CancellaChiusura on the same list, which clears initial quantity and value on matching rows, and
 * then inserts or updates the list's values. CancellaGiacenze deletes every stock row of one
 * deposit, year and sezionale, then uses raw SQL to recreate blank rows for articles that had
 * movements in that year.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using Microsoft.EntityFrameworkCore;


namespace ChiusuraMagazzino.DataAccess
{
    public class ChiusuraMagazzinoProvider
    {
        public ChiusuraMagazzinoProvider() { }
        internal void AggiornaGiacenze(System.Collections.ObjectModel.ObservableCollection<Model.Giacenze> ListaGiacenze)
        {
            // The clearing is saved first, in its own context, before the upsert below runs.
            CancellaChiusura(ListaGiacenze);
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Model.Giacenze itemdarec in ListaGiacenze)
                {
                    // Uses the same three-part key as CancellaChiusura; when no row matches, a new
                    // entity is created instead.
                    var campo = db.giacenze.FirstOrDefault(z => z.IdArticoloDeposito == itemdarec.IdArticoloDeposito && z.Esercizio == itemdarec.Esercizio && z.Sezionale == itemdarec.Sezionale);
                    if (campo == null) campo = new Libreria.Model.giacenze();
                    Libreria.GestioneDB.CopiaProprieta<Model.Giacenze, Libreria.Model.giacenze>(itemdarec, campo);
                    // Only entities whose Id is still 0 after the copy are added; rows loaded from
                    // the database are already tracked, so the single Salvadati call saves them.
                    if (campo.Id == 0) db.giacenze.Add(campo);
                }
                Libreria.GestioneDB.Salvadati(db);
            }
        }

        internal void CancellaChiusura(System.Collections.ObjectModel.ObservableCollection<Model.Giacenze> ListaGiacenze)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (Model.Giacenze itemdacanc in ListaGiacenze)
                {
                    var campo = db.giacenze.FirstOrDefault(z => z.IdArticoloDeposito == itemdacanc.IdArticoloDeposito && z.Esercizio == itemdacanc.Esercizio && z.Sezionale == itemdacanc.Sezionale);
                    if (campo != null)
                    {
                        campo.InizialeQuantita = null;
                        campo.InizialeValore = null;
                    }
                }
                Libreria.GestioneDB.Salvadati(db);
            }
        }

        internal void CancellaGiacenze(int esercizio, int iddeposito, short sezionale)
        {
            using (Libreria.DataContext.LibreriaDBContext db = new Libreria.DataContext.LibreriaDBContext())
            {

                // The deposit is stored on articolideposito, so the join is needed to filter
                // giacenze by deposit.
                var righedacanc = from Tgiacenze in db.giacenze
                          join ad in db.articolideposito
                          on Tgiacenze.IdArticoloDeposito equals ad.Id
                          where Tgiacenze.Esercizio == esercizio && ad.IdDeposito == iddeposito && Tgiacenze.Sezionale == sezionale
                          select new { id = Tgiacenze.Id };

                foreach (var item in righedacanc.ToList())
                {
                        // Each row is loaded again by id so the tracked entity can be removed; one
                        // save then deletes them all.
                        var x = db.giacenze.First(x => x.Id == item.id);
                        db.giacenze.Remove(x);
                }
                Libreria.GestioneDB.Salvadati(db);
                // Example: for esercizio 2023, #appoggio gets each article with a movement in this
                // deposit and sezionale delivered in 2023, paired with its articolideposito id.
                // #appoggio1 keeps those with no giacenze row for 2023 in any sezionale. Each of
                // these gets a new giacenze row with only the key columns set.
                string sql = string.Format("select distinct(movimentimagazzinoarticoli.IdArticolo), articolideposito.id as iddeposito into #appoggio from movimentimagazzinoarticoli ");
                sql += "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.idmovimentomagazzino ";
                sql += "inner join articolideposito on articolideposito.idarticolo = movimentimagazzinoarticoli.idarticolo ";
                sql += "where movimentimagazzinoarticoli.IdDeposito = @iddeposito and articolideposito.IdDeposito = @iddeposito and year(movimentimagazzino.DataConsegnaMerce) = @esercizio and movimentimagazzino.Sezionale = @sezionale; ";
                sql += "select * into #appoggio1 from #appoggio where iddeposito  not in (select IdArticoloDeposito from giacenze where giacenze.IdArticoloDeposito = #appoggio.iddeposito and giacenze.Esercizio = @esercizio); ";
                sql += "INSERT into giacenze(IdArticoloDeposito,Esercizio,Sezionale) SELECT #appoggio1.iddeposito, @esercizio, @sezionale FROM #appoggio1; ";

                using (var command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@sezionale",sezionale, System.Data.DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@iddeposito", iddeposito, System.Data.DbType.Int32));
                    // Opening the connection explicitly keeps the temp tables and the insert in
                    // one session; the reader is disposed unread because the batch returns no
                    // result rows.
                    db.Database.OpenConnection();
                    // Allows the batch up to 600 seconds.
                    command.CommandTimeout = 600;
                    using (var result = command.ExecuteReader()){  }

                }
            }
        }
    }
}
