/*
 * Loads and saves warehouse stock data through Entity Framework Core and maps each database entity
 * into a Model object with GestioneDB.CopiaProprieta. Every database access opens its own
 * LibreriaDBContext in a using block, so no tracked entity outlives a call; the only state the
 * class keeps is the listaArticoli collection. GetArticoliDeposito builds each deposit record
 * through GetDatiArticoloDeposito, which in turn calls GetGiacenze for that record's balances.
 * Writes commit through GestioneDB.Salvadati, and CreaGiacenze runs a raw SQL batch that adds
 * empty balance rows for a year and section.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using Giacenze.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;

namespace Giacenze.DataAccess
{
    public class GiacenzeProvider
    {
        /// <summary>
        /// Shared between calls: GetListaArticoli clears and refills this same instance, so every
        /// caller gets back the same collection object, which then holds the latest load.
        /// </summary>
        private ObservableCollection<Model.ListaArticoli> listaArticoli = new ObservableCollection<Model.ListaArticoli>();

        /// <summary>Costruttore</summary>
        public GiacenzeProvider()
        {
            // CaricaDati has an empty body, so this call and the one in GetListaArticoli have no
            // effect.
            CaricaDati();
        }

        #region "Gestione ArticoliDeposito" 
        // Carica Dati da leggere o scritte una sola volta nel costruttore
        private void CaricaDati()
        {
        }

        /// <summary>Leggi dati Giacenze</summary>
        public ObservableCollection<Model.Giacenze> GetGiacenze(int idarticolodeposito, int sezionale, Dgmagazzino dGMagazzino)
        {
            ObservableCollection<Model.Giacenze> data = new ObservableCollection<Model.Giacenze>();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Limited to the current company and to one deposit record. Only these nine
                // columns are read, so Model properties outside them keep their defaults after
                // CopiaProprieta.
                var query = dbContext.giacenze.Where(Tgiacenze => (int)Tgiacenze.articolideposito.articoli.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente && Tgiacenze.IdArticoloDeposito == idarticolodeposito).Select(Tgiacenze => new { 
                        Tgiacenze.Id, Tgiacenze.IdArticoloDeposito, Tgiacenze.Esercizio, Tgiacenze.Sezionale, 
                        Tgiacenze.InizialeQuantita, Tgiacenze.InizialeValore, Tgiacenze.StockQuantita, 
                        Tgiacenze.LifoQuantita, Tgiacenze.LifoValore }).ToList();

                foreach (var item in query)
                {
                    Model.Giacenze itemdatarecup = new Model.Giacenze();
                    GestioneDB.CopiaProprieta(item, itemdatarecup);
                    data.Add(itemdatarecup);
                }
            }

            // Unless sections are enabled and the visibility level is exactly 9, only section 1 is
            // kept; a null UtilizzoSezionali counts as not enabled. Example: with sections off and
            // sezionale = 2, this step keeps section 1 and the next keeps section 2, so the result
            // is empty.
            if (dGMagazzino.UtilizzoSezionali != true || Libreria.InfoGlobali.LivelloVisibilita != 9)
                data = new ObservableCollection<Model.Giacenze>(data.Where(x => x.Sezionale == 1));
            // Zero means every section that survived the filter above.
            if (sezionale != 0)
                data = new ObservableCollection<Model.Giacenze>(data.Where(x => x.Sezionale == sezionale));

            return data;
        }

        /// <summary>Leggi dati Lista di Articoli</summary>
        internal ObservableCollection<Model.ListaArticoli> GetListaArticoli()
        {
            CaricaDati();
            // Cleared before the query so a reload replaces the rows instead of adding to them.
            listaArticoli.Clear();

            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // SelectMany over DefaultIfEmpty is a left join, so an article with no matching
                // producer is still listed, and its Produttore comes back empty.
                var query = dbContext.articoli
                .SelectMany(Tarticoli => dbContext.produttori.Where(x => x.Id == Tarticoli.IdProduttore).DefaultIfEmpty(),   //Query combinata tra articoli e produttori
                            (Tarticoli, Tproduttore) => new { Tarticoli, Tproduttore }

                 ).Where(h => h.Tarticoli.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente)
                 .Select(h => new
                 {
                     h.Tarticoli.Id,
                     h.Tarticoli.Codice,
                     h.Tarticoli.IdProduttore,
                     h.Tarticoli.Descrizione,
                     Produttore = h.Tproduttore.Codice,
                     h.Tarticoli.IdGruppoMerce,
                     h.Tarticoli.tcIdColore
                 }

                     ).ToList();
                foreach (var item in query)
                {
                    Model.ListaArticoli itemdaleggere = new Model.ListaArticoli();
                    GestioneDB.CopiaProprieta(item, itemdaleggere);
                    listaArticoli.Add(itemdaleggere);
                }
            }

            return listaArticoli;
        }

        /// <summary>Leggi dati ArticoliDeposito</summary>
        internal ObservableCollection<Model.Articolideposito> GetArticoliDeposito(int id, Dgmagazzino dGMagazzino)
        {
            ObservableCollection<Model.Articolideposito> data = new ObservableCollection<Model.Articolideposito>();
            data.Clear();
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // The three size/colour lookups and the deposit are loaded eagerly because
                // GetDatiArticoloDeposito reads their Codice and Descrizione. The balances are not
                // included here; each record fetches them separately.
                var query = dbContext.articolideposito
                    .Include(z => z.tagliecoloritb_IdTaglia)
                    .Include(z => z.tagliecoloritb_IdVariante)
                    .Include(z => z.tagliecoloritb_IdColore)
                    .Include(z => z.deposito)
                    .Where(z => z.IdArticolo == id);

                // Each record calls GetGiacenze, which opens a second context of its own, so this
                // context's open query is not reused for those reads.
                foreach (var item in query)
                {
                    data.Add(GetDatiArticoloDeposito(item, dGMagazzino));
                }
            }
            return data;
        }

        /// <summary>
        /// Builds one Model record from an entity that must have been loaded with its lookups and
        /// deposit included, as GetArticoliDeposito does.
        /// </summary>
        private Model.Articolideposito GetDatiArticoloDeposito(articolideposito item, Dgmagazzino dGMagazzino)
        {
            Model.Articolideposito itemdatarecup = new Model.Articolideposito();
            GestioneDB.CopiaProprieta(item, itemdatarecup);
            // A lookup code is copied only when its foreign key is set; a record without a size,
            // variant or colour leaves that text property at its default.
            if (itemdatarecup.IdTaglia.HasValue)
                itemdatarecup.Taglia = item.tagliecoloritb_IdTaglia.Codice;
            if (itemdatarecup.IdVariante.HasValue)
                itemdatarecup.Variante = item.tagliecoloritb_IdVariante.Codice;
            if (itemdatarecup.IdColore.HasValue)
                itemdatarecup.Colore = item.tagliecoloritb_IdColore.Codice;
            // The deposit is copied field by field into a new Model object, so the result carries
            // only its Id, code and description. item.deposito must be loaded and non-null.
            itemdatarecup.Deposito = new Model.Deposito();
            itemdatarecup.Deposito.Id = item.deposito.Id;
            itemdatarecup.Deposito.Codice = item.deposito.Codice;
            itemdatarecup.Deposito.Descrizione = item.deposito.Descrizione;
            // Each record runs bridator own balance query with a new context, one query per row. The
            // result is sorted by year, then section.
            itemdatarecup.ListaGiacenze = new ObservableCollection<Model.Giacenze>(GetGiacenze(item.Id, 0, dGMagazzino).OrderBy(o => o.Esercizio)
                .ThenBy(s => s.Sezionale));
            return itemdatarecup;
        }

        /// <summary> Aggiorna dati su DataBase </summary>
        public bool Aggiorna(Model.Articolideposito itemdarec, bool nuovo)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                articolideposito articolideposito = null;
                // A new record starts as a fresh entity and is added to the context only after its
                // values are copied. An existing record is loaded by Id so that the save becomes
                // an update of the tracked entity.
                if (nuovo)
                {
                    articolideposito = new articolideposito();
                }
                else
                    articolideposito = dbContext.articolideposito.FirstOrDefault(z => z.Id == itemdarec.Id);

                GestioneDB.CopiaProprieta(itemdarec, articolideposito);
                // The deposit foreign key is taken from the nested Deposito object, which must not
                // be null.
                articolideposito.IdDeposito = itemdarec.Deposito.Id;
                if (nuovo)
                    dbContext.articolideposito.Add(articolideposito);

                bool salvato = GestioneDB.Salvadati(dbContext);
                // The Id is copied back only after a save succeeds, so a new item keeps bridator old Id
                // if the save fails.
                if (salvato)
                    itemdarec.Id = articolideposito.Id;
                return salvato;
            }
        }
        /// <summary>Cancella lista articolideposito nella map</summary>
        public bool Cancella(Model.Articolideposito itemdacanc)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // A missing Id removes nothing, but the save still runs and its result is
                // returned.
                var cancitem = dbContext.articolideposito.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // The record's balances are removed along with it, and both removals are
                    // committed by the single save below.
                    var cancGiacenze = dbContext.giacenze.Where(x => x.IdArticoloDeposito == cancitem.Id);
                    foreach (var giacenze in cancGiacenze)
                    {
                        dbContext.giacenze.Remove(giacenze);
                    }
                    dbContext.articolideposito.Remove(cancitem);
                }

                return GestioneDB.Salvadati(dbContext);

            }
        }

        /// <summary> Leggi dati Produttori</summary>
        internal ObservableCollection<Model.Produttori> GetProduttori()
        {
            ObservableCollection<Model.Produttori> dataproduttore = new ObservableCollection<Model.Produttori>();
            // Replaced on every loop pass, so each producer is a separate object in the list.
            Model.Produttori obj = new Model.Produttori();

            using (LibreriaDBContext dNRocc = new LibreriaDBContext())
            {
                // Not filtered by company: every producer in the table is returned.
                foreach (produttori rec in dNRocc.produttori)
                {
                    obj = new Model.Produttori();
                    GestioneDB.CopiaProprieta(rec, obj);
                    // Set explicitly after the generic copy, so the barcode prefix is present
                    // whatever CopiaProprieta copies.
                    obj.PrefissoBarCodeTaglieColori = rec.PrefissoBarCodeTaglieColori;
                    dataproduttore.Add(obj);
                }
            }

            var orderproduttore = new ObservableCollection<Model.Produttori>(dataproduttore.OrderBy(o => o.Descrizione));
            return orderproduttore;
        }

        /// <summary> Leggi dati GruppiMerceologici</summary>
        internal ObservableCollection<Model.GruppiMerceologici> GetGruppiMerceologici()
        {
            ObservableCollection<Model.GruppiMerceologici> datagrumerce = new ObservableCollection<Model.GruppiMerceologici>();
            ObservableCollection<Model.GruppiMerceologici> alldatagrumerce = new ObservableCollection<Model.GruppiMerceologici>();
            Model.GruppiMerceologici obj = new Model.GruppiMerceologici();

            using (LibreriaDBContext dNRocc = new LibreriaDBContext())
            {
                // All merchandise groups are loaded first, because deciding which ones to keep
                // needs the whole set.
                var grmerce = dNRocc.gruppimerce;
                foreach (var grmercerecord in grmerce)
                {
                    Model.GruppiMerceologici objall = new Model.GruppiMerceologici();
                    GestioneDB.CopiaProprieta(grmercerecord, objall);
                    alldatagrumerce.Add(objall);
                }
            }

            foreach (Model.GruppiMerceologici item in alldatagrumerce)
            {
                // Keeps only leaf groups, meaning those that no other group names as IdParent.
                // Example: if group 5 has IdParent 1, group 1 is dropped and group 5 is kept. Each
                // check scans the whole list, so the cost grows with the square of the number of
                // groups.
                if (alldatagrumerce.Where(x => x.IdParent == item.Id).Count() == 0)
                {
                    Model.GruppiMerceologici objfiglio = new Model.GruppiMerceologici();
                    GestioneDB.CopiaProprieta(item, objfiglio);
                    datagrumerce.Add(objfiglio);
                }

            }

            var ordergrumerce = new ObservableCollection<Model.GruppiMerceologici>(datagrumerce.OrderBy(o => o.Descrizione));
            return ordergrumerce;
        }


        /// <summary> Leggi dati Depositi</summary>
        public ObservableCollection<Model.Deposito> GetDepositi()
        {
            ObservableCollection<Model.Deposito> dataprovider = new ObservableCollection<Model.Deposito>();
            dataprovider.Clear();
            Model.Deposito obj = new Model.Deposito();

            using (LibreriaDBContext dNRocc = new LibreriaDBContext())
            {
                // Only deposits of the current company, reached through the aziende navigation.
                foreach (deposito rec in dNRocc.deposito.Where(x => (int)x.aziende.Id == Libreria.InfoGlobali.IdAziendaCorrente)) 
                {
                    obj = new Model.Deposito();
                    GestioneDB.CopiaProprieta(rec, obj);
                    dataprovider.Add(obj);
                }
            }

            // Sorted by description after loading, so the order does not depend on the database.
            var orderfilter = new ObservableCollection<Model.Deposito>(dataprovider.OrderBy(o => o.Descrizione));
            return orderfilter;
        }

        /// <summary> Aggiorna dati su DataBase </summary>
        internal bool AggiornaGiacenze(Model.Giacenze itemdarec, bool NuovoItem)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                giacenze giacenze = null;
                if (NuovoItem)
                    giacenze = new giacenze();
                else
                    giacenze = dbContext.giacenze.FirstOrDefault(z => z.Id == itemdarec.Id);

                // The generic copy runs first; the lines after it then overwrite the key and
                // quantity columns with the values this method controls.
                GestioneDB.CopiaProprieta(itemdarec, giacenze);

                giacenze.IdArticoloDeposito = itemdarec.IdArticoloDeposito;
                // Year and section are stored as 16-bit values, so the int values must fit in
                // Int16.
                giacenze.Esercizio = (Int16)itemdarec.Esercizio;
                giacenze.Sezionale = (Int16)itemdarec.Sezionale;

                // The quantities come from the nested GiacenzeCalcolo object, not from the
                // top-level properties, so GiacenzeCalcolo must not be null.
                giacenze.InizialeQuantita = itemdarec.GiacenzeCalcolo.InizialeQuantita;
                giacenze.InizialeValore = itemdarec.GiacenzeCalcolo.InizialeValore;
                giacenze.StockQuantita = itemdarec.GiacenzeCalcolo.StockQuantita;
                giacenze.CostoUltimoAnnoPrecedente = itemdarec.GiacenzeCalcolo.CostoUltimoAnnoPrecedente;

                if (NuovoItem)
                    dbContext.giacenze.Add(giacenze);

                // The database Id is copied back whether or not the save succeeded.
                bool salvato = GestioneDB.Salvadati(dbContext);
                itemdarec.Id = giacenze.Id;
                return salvato;
            }
            
        }

        /// <summary>Cancella lista giacenze nella map</summary>
        internal bool CancellaGiacenze(Model.Giacenze itemdacanc)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // If the balance is already gone, nothing is removed, but the save result is still
                // returned.
                var cancitem = dbContext.giacenze.FirstOrDefault(z => z.Id == itemdacanc.Id);
                if (cancitem != null)
                    dbContext.giacenze.Remove(cancitem);

                return GestioneDB.Salvadati(dbContext);
            }
        }


        #endregion

        #region "Gestione Stock" 
        // Legge Stock
        internal void LeggiStock(ObservableCollection<Model.ListaStock> ListaStock, int stockesercizio, int stocksezionale, int stockiddeposito)
        {

            using (LibreriaDBContext dNRocc = new LibreriaDBContext())
            {
                // Selects balances for one company, year, section and deposit, returning only the
                // balance Id, the article Id and the stock quantity.
                var querygiacart = from Tgiac in dNRocc.giacenze 
                                   where (int)Tgiac.articolideposito.articoli.IdAziende == InfoGlobali.IdAziendaCorrente 
                                   where Tgiac.Esercizio == stockesercizio where Tgiac.articolideposito.IdDeposito == stockiddeposito where Tgiac.Sezionale == stocksezionale 
                                   select new { Id = Tgiac.Id, IdArticolo = Tgiac.articolideposito.articoli.Id, Stock = Tgiac.StockQuantita };
                var query = querygiacart.ToList();

                foreach (var item in query)
                {
                    // Rows are matched by article Id; if the list holds the same article twice,
                    // only the first row is updated.
                    var ItemTrovato = ListaStock.FirstOrDefault(x => x.IdArticolo == item.IdArticolo);
                    if (ItemTrovato != null)
                    {
                        // Only a row whose Id is still 0 gets one, so the first match keeps bridator
                        // balance Id. Balances of items not in the list are skipped.
                        if (ItemTrovato.Id == 0)
                            ItemTrovato.Id = item.Id;

                        // A null or zero stock leaves the quantity already in the list unchanged.
                        if (!FunzioniNumeriche.IsNullOrZero(item.Stock))
                            ItemTrovato.StockQuantita = item.Stock;
                    }

                }
            }

        }

        // Aggiorna Stock
        internal void AggiornaStock(Model.ListaStock articolo)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // First throws when no balance has this Id, for example an item whose Id is still
                // 0 because LeggiStock found no balance for it. The save result is discarded.
                var artmod = dbContext.giacenze.First(z => z.Id == articolo.Id);
                artmod.StockQuantita = articolo.StockQuantita;

                GestioneDB.Salvadati(dbContext);
            }
        }


        #endregion


        #region "Gestione Sottoscorta" 
        // Legge Sottoscorta
        internal void LeggiSottoscorta(ObservableCollection<Model.ListaSottoscorta> ListaSottoscorta, int Sottoscortaiddeposito)
        {

            using (LibreriaDBContext dNRocc = new LibreriaDBContext())
            {
                // Reads the minimum stock of every deposit record of the current company in one
                // deposit.
                var querydepart = from Tdep in dNRocc.articolideposito 
                                  where (int)Tdep.articoli.IdAziende == InfoGlobali.IdAziendaCorrente && Tdep.IdDeposito == Sottoscortaiddeposito 
                                  select new { Id = Tdep.Id, IdArticolo = Tdep.articoli.Id, Sottoscorta = Tdep.ScortaMinima };
                var query = querydepart.ToList();

                foreach (var item in query)
                {
                    var ItemTrovato = ListaSottoscorta.FirstOrDefault(x => x.IdArticolo == item.IdArticolo);
                    if (ItemTrovato != null)
                    {
                        // Id here is the deposit record's Id, not a balance Id, and it is
                        // overwritten on every match.
                        ItemTrovato.Id = item.Id;
                        // Copied even when null or zero, unlike the stock in LeggiStock.
                        ItemTrovato.SottoscortaQuantita = item.Sottoscorta;
                    }

                }
            }

        }

        // Aggiorna Sottoscorta
        internal void AggiornaSottoscorta(Model.ListaSottoscorta articolo)
        {
            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // Finds the record by the article and deposit pair rather than by Id; First throws
                // if that pair does not exist. The save result is discarded.
                var artmod = dbContext.articolideposito.First(z => z.articoli.Id == articolo.IdArticolo && z.IdDeposito == articolo.IdDeposito);
                artmod.ScortaMinima = articolo.SottoscortaQuantita;

                GestioneDB.Salvadati(dbContext);
            }
        }

        #endregion

        #region "Gestione Calcoli" 
        /// <summary>
        /// Adds an empty balance row for the given year and section to each deposit record that had
        /// movements in that deposit during that year and has no balance yet.
        /// </summary>
        internal void CreaGiacenze(int stockEsercizio, int stockSezionale, int stockIdDeposito)
        {
            string comandofinale;

            // One batch over one session, so the temp tables made by the first statements are
            // still there for the later ones. The distinct covers the whole item/record pair, so
            // each record is counted once however many movements it has. A movement counts only if
            // bridator delivery date falls in the given year and bridator section matches.
            comandofinale = string.Format("select distinct(movimentimagazzinoarticoli.IdArticolo), articolideposito.id as iddeposito into #appoggio from movimentimagazzinoarticoli ");
            comandofinale = comandofinale + " inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.idmovimentomagazzino ";
            comandofinale = comandofinale + " inner join articolideposito on articolideposito.idarticolo = movimentimagazzinoarticoli.idarticolo ";
            comandofinale = comandofinale + " where movimentimagazzinoarticoli.IdDeposito = @iddeposito and articolideposito.IdDeposito = @iddeposito and year(movimentimagazzino.DataConsegnaMerce) = @esercizio and movimentimagazzino.Sezionale = @sezionale; ";
            // The check on existing balances filters on year only, not section. Example: a record
            // that already has a section 2 row for year Y gets no new section 1 row for year Y.
            comandofinale = comandofinale + "select * into #appoggio1 from #appoggio where iddeposito  not in (select IdArticoloDeposito from giacenze where giacenze.IdArticoloDeposito = #appoggio.iddeposito and giacenze.Esercizio = @esercizio); ";
            // Only the key columns are set, so quantities and values take the table's column
            // defaults.
            comandofinale = comandofinale + "INSERT into giacenze(IdArticoloDeposito,Esercizio,Sezionale) SELECT #appoggio1.iddeposito, @esercizio, @sezionale FROM #appoggio1; ";


            using (LibreriaDBContext dbContext = new LibreriaDBContext())
            {
                // The command uses the context's own connection, so OpenConnection is needed
                // before executing. The temp tables exist only in that session and are dropped
                // when it closes.
                using (DbCommand cmd = dbContext.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = comandofinale;
                    // @esercizio and @iddeposito each appear more than once in the batch, and one
                    // parameter serves every occurrence.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@esercizio", stockEsercizio, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@sezionale", stockSezionale, DbType.Int32));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@iddeposito", stockIdDeposito, DbType.Int32));
                    dbContext.Database.OpenConnection();
                    // Allows up to 600 seconds for the batch.
                    cmd.CommandTimeout = 600;

                    // The whole batch runs when the reader is created. The reader is disposed at
                    // once because the batch returns no rows that are needed.
                    using (cmd.ExecuteReader())
                    {
                    }
                }
            }

        }
        #endregion
    }
}
