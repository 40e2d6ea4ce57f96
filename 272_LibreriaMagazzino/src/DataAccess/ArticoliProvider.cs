/*
 * Reads and writes article records of the current company
 * (Libreria.InfoGlobali.IdAziendaCorrente), mostly through hand-built SQL run on the connection of
 * a new LibreriaDBContext that each method creates and disposes itself. The search and print
 * methods append WHERE fragments one condition at a time and bind a matching parameter only under
 * the same condition, so each placeholder in the text and its parameter must be kept in step. Both
 * methods then map reader rows onto view-model objects and sort them in memory. Lookup methods
 * return 0 or an empty string when no row matches. One method inserts an article through the EF
 * change tracker instead of raw SQL.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Collections.ObjectModel;
using LibreriaMagazzino.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using GestioneAnagrafica;
using Libreria;
using System.Windows;
using System.Windows.Media;


namespace LibreriaMagazzino.DataAccess
{
    /// <summary>
    /// Stateless static helpers; nothing is kept between calls, so every method can be called on
    /// its own in any order.
    /// </summary>
    public static class ArticoliProvider
    {
        #region METODI STATICI
        /// <summary>
        /// Returns idarticolo unchanged when it is null or equal to IdPrecedente, and only
        /// otherwise runs the producer lookup. For example, (5, 5) returns 5 with no lookup, while
        /// (5, 3) runs the lookup and returns the chosen record's Id, or 5 when nothing comes back.
        /// </summary>
        public static Int32? CercaProduttore(Int32? idarticolo, Int32? IdPrecedente)
        {
            Articoli itemdarec = null;
            if (idarticolo != null && idarticolo != IdPrecedente)
                itemdarec = CercaProduttore(idarticolo);
            if (itemdarec != null)
                idarticolo = itemdarec.Id;
            return idarticolo;
        }
        /// <summary>
        /// Loads candidate records through ArchiviProvider.CercaProduttore and opens the
        /// WPFRicercaProduttore dialog only when needed; returns whatever the dialog returns, or
        /// null when no dialog was shown.
        /// </summary>
        public static Articoli CercaProduttore(Int32? id)
        {
            Articoli itemdarec = null;
            ObservableCollection<Articoli> listattb = new ObservableCollection<Articoli>();
            listattb = ArchiviProvider.CercaProduttore(id);
            // The dialog opens only if at least one candidate has an Id other than id. A list
            // holding only the record with that exact Id, or an empty list, shows nothing and
            // yields null.
            if (listattb.Where(x => x.Id != id).Count() > 0)
            {
                WPFRicercaProduttore wp = new WPFRicercaProduttore(listattb);
                itemdarec = wp.ShowDialog();
            }
            return itemdarec;
        }
        #endregion

        #region Ricerca codice articolo
        /// <summary>
        /// Search for the article lookup grid. tiporicerca "C" matches stringaricerca inside the
        /// code and "D" matches it inside the description. Any other value, or an empty search
        /// string, adds no text filter. Results are limited to the current company and optionally
        /// to one producer.
        /// </summary>
        internal static ObservableCollection<ArticoliRicerca> LeggiArticoli(string stringaricerca, string tiporicerca, int? idproduttore, bool? swricercaavanzataarticoli, bool? swbloccoarticolifineutilizzo, DateTime dataodierna)
        {
            ObservableCollection<ArticoliRicerca> listaarticoli = new ObservableCollection<ArticoliRicerca>();
            // Text parameters get their names only while the SQL is built, because the advanced
            // mode numbers them. They are collected here and bound after the command exists, and
            // each key must match a placeholder appended to sql.
            Dictionary<string, string> parametriricerca = new Dictionary<string, string>();

            string sql = "select articoli.Id, articoli.Codice as codicearticolo, articoli.Descrizione, articoli.TipoArticolo, articoli.htlTipoServizio, articoli.DataFineUtilizzo, articoli.Immagine, ";
            sql += "produttori.Codice as produttore, unitamisure.Codice as um ";
            sql += "from articoli ";

            // The left join keeps articles with no producer, so the produttore column can be
            // DBNull.
            sql += "left outer join produttori on produttori.Id = articoli.IdProduttore ";
            // The inner join drops any article whose IdUnitaMisura has no row in unitamisure, so
            // such articles never appear in the search.
            sql += "inner join unitamisure on unitamisure.Id = articoli.IdUnitaMisura ";
            sql += "where IdAziende = @idazienda ";
            if (swbloccoarticolifineutilizzo == true)
                sql += "and (DataFineUtilizzo is null or DataFineUtilizzo >= @dataodierna) ";
            if (!FunzioniNumeriche.IsNullOrZero(idproduttore))
                sql += "and articoli.IdProduttore = @idproduttore ";
            if (!string.IsNullOrEmpty(stringaricerca))
            {
                switch (tiporicerca)
                {
                    case "C":
                        sql += "and articoli.codice like @codicericerca ";
                        // The search text is trimmed and wrapped in % on both sides, so "12"
                        // matches codes such as "A120" and "12B".
                        parametriricerca.Add("@codicericerca", "%" + stringaricerca.Trim() + "%");
                        break;
                    case "D":
                        if (swricercaavanzataarticoli == true)
                        {
                            // Advanced mode splits on single spaces and adds one LIKE per word,
                            // joined with AND, so every word must appear in any order. "vino
                            // rosso" gives @descrizione0 = "%vino%" and @descrizione1 = "%rosso%".
                            // A double space yields an empty word, whose "%%" matches any non-null
                            // description.
                            string[] vedessevalore = stringaricerca.Split(' ');
                            for (int i = 0; i < vedessevalore.Length; i++)
                            {
                                sql += "and articoli.Descrizione like @descrizione" + i + " ";
                                parametriricerca.Add("@descrizione" + i, "%" + vedessevalore[i].Trim() + "%");
                            }
                        }
                        else
                        {
                            // Plain mode treats the whole trimmed string as one substring, so
                            // "vino rosso" only matches descriptions that contain that exact
                            // phrase.
                            sql += "and articoli.Descrizione like @descrizione ";
                            parametriricerca.Add("@descrizione", "%" + stringaricerca.Trim() + "%");
                        }
                        break;
                }
            }
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // @idazienda is always required because the company filter is always present.
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", Libreria.InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    // @dataodierna is bound even when the end-of-use condition was not appended
                    // and the SQL does not reference it.
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@dataodierna", dataodierna, DbType.DateTime));
                    // Uses the same test as the SQL fragment above, so @idproduttore is bound
                    // exactly when it is referenced.
                    if (!FunzioniNumeriche.IsNullOrZero(idproduttore))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idproduttore", idproduttore, DbType.Int32));
                    foreach (var parametro in parametriricerca)
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro(parametro.Key, parametro.Value, DbType.String));
                    // Opening through the context's Database facade opens the same connection the
                    // command was created from; disposing the context at the end of the using
                    // releases it.
                    conn.Database.OpenConnection();
                    // Timeout in seconds, so the query may run up to ten minutes before failing.
                    command.CommandTimeout = 600;
                    using (DbDataReader item = command.ExecuteReader())
                    {
                        while (item.Read())
                        {
                            ArticoliRicerca itemdarec = new ArticoliRicerca();
                            // Id, codicearticolo and Descrizione are cast without a DBNull check,
                            // so these columns must be non-null; every other column is checked
                            // first.
                            itemdarec.Id = (Int32)item["Id"];
                            itemdarec.Codice = (string)item["codicearticolo"];
                            if (item["produttore"] != DBNull.Value)
                                itemdarec.Produttore = (string)item["produttore"];
                            if (item["TipoArticolo"] != DBNull.Value)
                                itemdarec.TipoArticolo = (string)item["TipoArticolo"];
                            if (item["htlTipoServizio"] != DBNull.Value)
                                itemdarec.htlTipoServizio = (string)item["htlTipoServizio"];
                            itemdarec.Descrizione = (string)item["Descrizione"];
                            if (item["DataFineUtilizzo"] != DBNull.Value)
                                itemdarec.DataFineUtilizzo = (DateTime?)item["DataFineUtilizzo"];
                            if (item["Immagine"] != DBNull.Value)
                                itemdarec.Immagine = (string)item["Immagine"];
                            if (item["um"] != DBNull.Value)
                                itemdarec.UnitaMisura = (string)item["um"];
                            // Rows start black and turn red when FunzioniNumeriche.IsNullOrZero
                            // reports an end-of-use date as set.
                            itemdarec.ColoreFineUtilizzoBack = Brushes.Black;
                            if (FunzioniNumeriche.IsNullOrZero(itemdarec.DataFineUtilizzo) == false)
                                itemdarec.ColoreFineUtilizzoBack = Brushes.Red;
                            // The image marker is shown only when the Immagine path is non-empty;
                            // null and "" both hide it.
                            itemdarec.swVisibileImmagine = Visibility.Hidden;
                            if (string.IsNullOrEmpty(itemdarec.Immagine) == false)
                                itemdarec.swVisibileImmagine = Visibility.Visible;

                            listaarticoli.Add(itemdarec);
                        }
                    }
                }
            }
            // The sort is done in memory after reading. Null dates sort first in LINQ, so articles
            // with no end-of-use date come before dated ones, and ties are ordered by description.
            listaarticoli = new ObservableCollection<ArticoliRicerca>(listaarticoli.OrderBy(x => x.DataFineUtilizzo).ThenBy(x => x.Descrizione));
            return listaarticoli;
        }
        #endregion


        #region LEGGI/AGGIORNA DATI
        /// <summary>
        /// Resolves a typed code to an article Id; returns 0 when nothing matches or when
        /// tiporicerca is neither "A" nor "B". "A" is an article code and "B" is a barcode.
        /// </summary>
        public static int LeggiIdArticolo(string tiporicerca, string codice, Int32? idclifor = null)
        {
            int idarticolo = 0;
            string sql = string.Empty;
            switch (tiporicerca)
            {
                case "A":
                    // With a customer or supplier id, that party's own article code in
                    // articoliclifor is tried first. A null or zero idclifor skips straight to the
                    // company code lookup.
                    if (!FunzioniNumeriche.IsNullOrZero(idclifor))
                    {
                        using (LibreriaDBContext conn = new LibreriaDBContext())
                        {
                            // There is no ORDER BY, so when several rows match, which one top 1
                            // returns is left to the database.
                            sql = "select top 1 IdArticolo from articoliclifor ";
                            sql += "where articoliclifor.IdCliente = @idclifor and articoliclifor.CodiceArticolo = @codice ";
                            using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                            {
                                command.CommandText = sql;
                                command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                                command.Parameters.Add(Libreria.Varie.ImpostaParametro("@codice", codice, DbType.String));
                                conn.Database.OpenConnection();
                                command.CommandTimeout = 600;
                                using (DbDataReader item = command.ExecuteReader())
                                {
                                    if (item.HasRows == true)
                                    {
                                        item.Read();
                                        idarticolo = (Int32)item["IdArticolo"];
                                    }
                                }
                            }
                        }
                    }
                    // Fallback: runs when no idclifor was given or no mapping row matched, and
                    // searches the company's own article codes.
                    if (idarticolo == 0)
                    {
                        using (LibreriaDBContext conn = new LibreriaDBContext())
                        {
                            sql = "select top 1 Id from articoli ";
                            sql += "where idaziende = @idazienda and Codice = @codice ";
                            using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                            {
                                command.CommandText = sql;
                                command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", Libreria.InfoGlobali.IdAziendaCorrente, DbType.Int32));
                                command.Parameters.Add(Libreria.Varie.ImpostaParametro("@codice", codice, DbType.String));
                                conn.Database.OpenConnection();
                                using (DbDataReader item = command.ExecuteReader())
                                {
                                    if (item.HasRows == true)
                                    {
                                        item.Read();
                                        idarticolo = (Int32)item["Id"];
                                    }
                                }
                            }
                        }
                    }
                    break;
                case "B":
                    using (LibreriaDBContext conn = new LibreriaDBContext())
                    {
                        // Barcodes are looked up in articolibarcode without any company condition.
                        sql = "select top 1 IdArticolo from articolibarcode ";
                        sql += "where BarCode = @codice ";
                        using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                        {
                            command.CommandText = sql;
                            command.Parameters.Add(Libreria.Varie.ImpostaParametro("@codice", codice, DbType.String));
                            conn.Database.OpenConnection();
                            using (DbDataReader item = command.ExecuteReader())
                            {
                                if (item.HasRows == true)
                                {
                                    item.Read();
                                    idarticolo = (Int32)item["IdArticolo"];
                                }
                            }
                        }
                    }
                    break;
            }

            return idarticolo;
        }
        /// <summary>
        /// Returns one barcode of the article, or an empty string when it has none. With several
        /// barcodes and no ORDER BY, the row returned is not fixed.
        /// </summary>
        public static string LeggiBarcodeArticolo(int idarticolo)
        {
            string barcode = string.Empty;
            string sql = string.Empty;
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                sql = "select top 1 BarCode from articolibarcode ";
                sql += "where IdArticolo = @idarticolo ";
                using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    conn.Database.OpenConnection();
                    using (DbDataReader item = command.ExecuteReader())
                    {
                        if (item.HasRows == true)
                        {
                            item.Read();
                            barcode = (string)item["BarCode"];
                        }
                    }
                }
            }
            return barcode;
        }
        /// <summary>
        /// Counts the current company's articles whose code equals codice exactly; 0 means the code
        /// is unused there.
        /// </summary>
        public static int ContaArticoli(string codice)
        {
            int conta = 0;
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                string sql = "select count(id) as conta from articoli ";
                sql += "where IdAziende = @idazienda and Codice = @codice ";
                using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", Libreria.InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@codice", codice, DbType.String));
                    conn.Database.OpenConnection();
                    using (DbDataReader item = command.ExecuteReader())
                    {
                        if (item.HasRows == true)
                        {
                            item.Read();
                            conta = (Int32)item["conta"];
                        }
                    }
                }
            }
            return conta;
        }
        /// <summary>
        /// Counts every barcode row in the table, with no company or article filter.
        /// </summary>
        public static int ContaBarCode()
        {
            int conta = 0;
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                string sql = "select count(id) as conta from articolibarcode ";
                using (DbCommand command = conn.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    conn.Database.OpenConnection();
                    using (DbDataReader item = command.ExecuteReader())
                    {
                        if (item.HasRows == true)
                        {
                            item.Read();
                            conta = (Int32)item["conta"];
                        }
                    }
                }
            }
            return conta;
        }
        /// <summary>
        /// Always inserts a new row: the values of itemdarec are copied onto a fresh entity that is
        /// added, not attached. On success the Id assigned by the database is written back into
        /// itemdarec and returned; if GestioneDB.Salvadati reports failure, the result is 0 and
        /// itemdarec.Id is left untouched.
        /// </summary>
        public static int AggiornaArticolo(Articoli itemdarec)
        {
            int idarticolo = 0;
            using (LibreriaDBContext conn = new LibreriaDBContext())
            {
                Libreria.Model.articoli item = new Libreria.Model.articoli();
                GestioneDB.CopiaProprieta(itemdarec, item);
                // The entity stores the company id as a short, so the current company id must fit
                // that range for the cast to keep its value.
                item.IdAziende = (short)Libreria.InfoGlobali.IdAziendaCorrente;
                conn.articoli.Add(item);
                bool esito = GestioneDB.Salvadati(conn);
                if (esito == true)
                {
                    // If the entity still has Id 0 after the save, it is removed and added again,
                    // with a SaveChanges after each step, before the Id is copied back.
                    if (item.Id == 0)
                    {
                        conn.articoli.Remove(item);
                        conn.SaveChanges();
                        conn.articoli.Add(item);
                        conn.SaveChanges();
                    }
                    itemdarec.Id = item.Id;
                    idarticolo = itemdarec.Id;
                }

                return idarticolo;
            }
        }
        #endregion

        #region STAMPA ARTICOLI
        /// <summary>
        /// Builds the article print list. FiltriArticoli fields that are set become SQL conditions,
        /// the merchandise-group filter is applied in memory by walking the group tree, each kept
        /// article gets its unit-of-measure rows, and stampaordinamento picks the order. A
        /// non-null/zero idarticolo narrows the list to that one article.
        /// </summary>
        public static ObservableCollection<ArticoliRicercaStampa> LeggiArticoliStampa(FiltriArticoli filtriarticoli, int? idarticolo, string stampaordinamento)
        {
            ObservableCollection<ArticoliRicercaStampa> listaarticoli = new ObservableCollection<ArticoliRicercaStampa>();

            string sql = string.Empty;

            sql += "select Articoli.Id, Articoli.Codice, Articoli.Descrizione, DataFineUtilizzo, Capacita, PrezzoVendita, PrezzoAcquisto, IdGruppoMerce, AreaGeografica, DescrizioneAnalitica, ";
            sql += "       unitamisure.Codice as UnitaMisura, ";
            sql += "       produttori.Codice as codiceproduttore, ";
            sql += "       gruppimerce.Descrizione as gruppomerceologico ";
            sql += "from articoli ";

            sql += "left outer join produttori on produttori.Id = articoli.IdProduttore ";
            sql += "left outer join gruppimerce on gruppimerce.id = articoli.IdGruppoMerce ";
            sql += "inner join unitamisure on unitamisure.id = articoli.IdUnitaMisura ";
            sql += "where articoli.IdAziende = @idazienda ";
            if (!FunzioniNumeriche.IsNullOrZero(idarticolo))
                sql += "      and articoli.Id = @idarticolo ";
            // Ordering "M" also keeps only articles that have a group, because the list is later
            // sorted by group description.
            if (stampaordinamento == "M")
                sql += "      and articoli.IdGruppoMerce is not null ";
            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdProduttore))
                sql += "      and articoli.IdProduttore = @idproduttore ";
            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdCategoriaScontoAcquisti))
                sql += "      and articoli.IdCategoriaScontoAcquisti = @idcsa ";
            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdCategoriaScontoVendite))
                sql += "      and articoli.IdCategoriaScontoVendita = @idcsv ";
            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdFornitoreAbituale))
                sql += "      and articoli.IdFornitoreAbituale = @idfa ";
            if(!string.IsNullOrEmpty(filtriarticoli.AreaGeografica))
                                sql += "      and articoli.AreaGeografica = @areageografica ";
            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.AnnoProduzione))
                sql += "      and articoli.AnnoProduzione = @annoproduzione ";
            // This filter keeps only articles that already have an end-of-use date on or before
            // the chosen date; articles with no date are excluded.
            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.DataFineUtilizzo))
                sql += "      and (articoli.DataFineUtilizzo  is not null and articoli.DataFineUtilizzo <= @fineutilizzo) ";
            if (!string.IsNullOrEmpty(filtriarticoli.TipoArticolo))
                sql += "      and articoli.TipoArticolo = @tipoarticolo ";
            // The hotel type uses inline literals and no parameter. "M" selects articles with no
            // service type (null or empty), "S" selects type 'S', and any other value adds no
            // condition.
            if (!string.IsNullOrEmpty(filtriarticoli.TipoArticoloHotel))
            {
                if (filtriarticoli.TipoArticoloHotel == "M")
                    sql += "      and (articoli.htlTipoServizio is null or articoli.htlTipoServizio = '')  ";
                else if (filtriarticoli.TipoArticoloHotel == "S")
                    sql += "      and articoli.htlTipoServizio = 'S'  ";
            }
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                // All groups, article-unit rows and units are loaded once, without a company
                // filter, so the per-row lookups below run in memory instead of querying the
                // database for each article.
                var listagruppimerce = (from grumerc in dc.gruppimerce select grumerc).ToList();
                var listaarticoliunitamisure = (from Tum in dc.articoliunitamisure select Tum).ToList();
                var listaunitamisure = (from Tum in dc.unitamisure select Tum).ToList();
                using (DbCommand command = dc.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sql;
                    // Every parameter below is guarded by the same test as its SQL fragment above.
                    // A new filter needs both the fragment and the binding, or the command fails
                    // on a missing or unexpected placeholder.
                    command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", Libreria.InfoGlobali.IdAziendaCorrente, DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(idarticolo))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdProduttore))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idproduttore", filtriarticoli.IdProduttore, DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdCategoriaScontoAcquisti))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idcsa", filtriarticoli.IdCategoriaScontoAcquisti, DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdCategoriaScontoVendite))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idcsv", filtriarticoli.IdCategoriaScontoVendite, DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdFornitoreAbituale))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@idfa", filtriarticoli.IdFornitoreAbituale, DbType.Int32));
                    if (!string.IsNullOrEmpty(filtriarticoli.AreaGeografica))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@areageografica", filtriarticoli.AreaGeografica, DbType.String));
                    if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.AnnoProduzione))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@annoproduzione", filtriarticoli.AnnoProduzione, DbType.Int32));
                    if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.DataFineUtilizzo))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@fineutilizzo", filtriarticoli.DataFineUtilizzo, DbType.DateTime));
                    if (!string.IsNullOrEmpty(filtriarticoli.TipoArticolo))
                        command.Parameters.Add(Libreria.Varie.ImpostaParametro("@tipoarticolo", filtriarticoli.TipoArticolo, DbType.String));
                    dc.Database.OpenConnection();
                    using (DbDataReader item = command.ExecuteReader())
                    {
                        while (item.Read())
                        {
                            var articolo = new ArticoliRicercaStampa();
                            articolo.Id = (int)item["Id"];
                            articolo.Codice = (string)item["Codice"];
                            articolo.Descrizione = (string)item["Descrizione"];
                            // UnitaMisura is read without a DBNull check; the inner join on
                            // unitamisure guarantees a matching unit row for every returned
                            // article.
                            articolo.UnitaMisura = (string)item["UnitaMisura"];
                            if (item["codiceproduttore"] != DBNull.Value)
                                articolo.Produttore = (string)item["codiceproduttore"];
                            if (item["IdGruppoMerce"] != DBNull.Value)
                                articolo.IdGruppoMerce = (int?)item["IdGruppoMerce"];
                            if (item["gruppomerceologico"] != DBNull.Value)
                                articolo.GruppoMerceologico = (string)item["gruppomerceologico"];
                            if (item["DataFineUtilizzo"] != DBNull.Value)
                                articolo.DataFineUtilizzo = (DateTime?)item["DataFineUtilizzo"];
                            if (item["Capacita"] != DBNull.Value)
                                articolo.Capacita = (decimal?)item["Capacita"];
                            if (item["PrezzoVendita"] != DBNull.Value)
                                articolo.PrezzoVendita = (decimal?)item["PrezzoVendita"];
                            if (item["PrezzoAcquisto"] != DBNull.Value)
                                articolo.PrezzoAcquisto = (decimal?)item["PrezzoAcquisto"];
                            if (item["AreaGeografica"] != DBNull.Value)
                                articolo.AreaGeografica = (string)item["AreaGeografica"];
                            if (item["DescrizioneAnalitica"] != DBNull.Value)
                                articolo.DescrizioneAnalitica = (string)item["DescrizioneAnalitica"];
                            // Decides whether the article goes into the list; it starts true, so
                            // with no group filter every row read is kept.
                            bool swridadisegnare = true;
                            // Keeps the article if its group, or any ancestor of its group, equals
                            // the filter group. For example, with filter 3 and group 7 → parent 5
                            // → parent 3, the walk goes 7, then 5, stops when it finds parent 3,
                            // and keeps the article. If 5 had no parent, the walk would end and
                            // drop the article. Articles with no group are always dropped.
                            if (!FunzioniNumeriche.IsNullOrZero(filtriarticoli.IdGruppoMerceologico))
                            {
                                if (!FunzioniNumeriche.IsNullOrZero(articolo.IdGruppoMerce))
                                {
                                    int? difalt = articolo.IdGruppoMerce;
                                    if (difalt != filtriarticoli.IdGruppoMerceologico)
                                    {
                                        int id = (int)difalt;
                                        Libreria.Model.gruppimerce itemdarec = new Libreria.Model.gruppimerce();
                                        while (id != 0)
                                        {
                                            // Every group and IdParent reached by the walk must
                                            // exist in listagruppimerce; First throws
                                            // InvalidOperationException otherwise.
                                            itemdarec = listagruppimerce.First(x => x.Id == id);
                                            if (FunzioniNumeriche.IsNullOrZero(itemdarec.IdParent) == false)
                                            {
                                                difalt = itemdarec.IdParent;
                                                if (difalt != filtriarticoli.IdGruppoMerceologico)
                                                    id = (int)itemdarec.IdParent;
                                                else
                                                    id = 0;
                                            }
                                            else
                                            {
                                                swridadisegnare = false;
                                                id = 0;
                                            }
                                        }
                                    }
                                }
                                else
                                {
                                    swridadisegnare = false;
                                }
                            }
                            if (swridadisegnare == true)
                            {
                                // The list is always created, so articles without extra units
                                // print with an empty list rather than null.
                                articolo.ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>();
                                if (listaarticoliunitamisure != null)
                                {
                                    var htestaum = listaarticoliunitamisure.FirstOrDefault(x => x.IdArticolo == articolo.Id);
                                    if (htestaum != null)
                                    {
                                        // Each unit row of the article is copied and given the
                                        // Codice of its unit. Every IdUnitaMisure must exist in
                                        // listaunitamisure, because First throws otherwise.
                                        foreach (var item1 in listaarticoliunitamisure.Where(x => x.IdArticolo == articolo.Id))
                                        {
                                            Articoliunitamisure itemdarec = new Articoliunitamisure();
                                            Libreria.GestioneDB.CopiaProprieta(item1, itemdarec);
                                            Libreria.Model.unitamisure htumanag = listaunitamisure.First(x => x.Id == item1.IdUnitaMisure);
                                            itemdarec.Codice = htumanag.Codice;
                                            articolo.ListaUnitaMisure.Add(itemdarec);
                                        }
                                    }
                                }
                                listaarticoli.Add(articolo);
                            }
                        }
                    }
                }
            }
            // "C" sorts by code, "D" by description and "M" by group description. Any other value
            // keeps the order in which the reader returned the rows.
            switch (stampaordinamento)
            {
                case "C":
                    listaarticoli = new ObservableCollection<ArticoliRicercaStampa>(listaarticoli.OrderBy(o => o.Codice));
                    break;
                case "D":
                    listaarticoli = new ObservableCollection<ArticoliRicercaStampa>(listaarticoli.OrderBy(o => o.Descrizione));
                    break;
                case "M":
                    listaarticoli = new ObservableCollection<ArticoliRicercaStampa>(listaarticoli.OrderBy(o => o.GruppoMerceologico));
                    break;
            }
            return listaarticoli;
        }
        #endregion

        #region Paxxion
        /// <summary>
        /// Builds "barcode-nomenclature" from the article's first barcode (trimmed) and its
        /// IntraNomenclatura with every space removed; a missing part becomes a single space. For
        /// example, barcode " 8001 " and nomenclature "2204 21" give "8001-220421". An unknown
        /// idarticolo gives " - ".
        /// </summary>
        public static string DatiArticoloPaxxion(int idarticolo)
        {
            string valorecar = string.Empty;
            string istringa = string.Empty;
            string ncarart = string.Empty;
            using (LibreriaDBContext dc = new LibreriaDBContext())
            {
                var itemart = (from x in dc.articoli where x.Id == idarticolo select x).FirstOrDefault();
                if (itemart != null)
                {
                    if(!string.IsNullOrEmpty(itemart.IntraNomenclatura))
                        istringa = itemart.IntraNomenclatura.Replace(" ", "").Trim();
                    // The barcode is looked up only when the article exists. With several
                    // barcodes, which one FirstOrDefault returns is not fixed, because the query
                    // has no ordering.
                    var vediacr = (from x in dc.articolibarcode where x.IdArticolo == idarticolo select x).FirstOrDefault();
                    if (vediacr != null)
                        ncarart = vediacr.BarCode;
                }
            }
            if (!string.IsNullOrEmpty(ncarart))
                valorecar = ncarart.Trim();
            else
                valorecar = " ";
            // The dash separator is always present, so callers can split on it even when one or
            // both parts are blank.
            valorecar += "-";
            if (!string.IsNullOrEmpty(istringa))
                valorecar += istringa.Trim();
            else
                valorecar += " ";
            return valorecar;
        }
        #endregion 
    }
}
