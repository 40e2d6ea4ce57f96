/*
 * Reads and writes warehouse data through a fresh LibreriaDBContext per method, which is disposed
 * before the method returns. Reads either run hand-written SQL through the context's connection or
 * use LINQ and copy entities into model objects. Writes to cash-receipt rows and their account
 * lines follow one rule: a zero amount deletes the stored row, and any other amount inserts or
 * updates it. All changes are saved together in one Salvadati call at the end. No method depends
 * on another being called first, except that AggiornaClifor updates the open item before touching
 * any bill.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaMagazzino;
using Microsoft.EntityFrameworkCore;
using MovimentiMagazzino.Model;

namespace MovimentiMagazzino.DataAccess;

public partial class MovimentiMagazzinoProvider
{
    /// <summary>
    /// Legge gli articoli movimentati dal cliente/fornitore con l'ultimo documento di magazzino, prezzo e sconti.
    /// </summary>
    internal global::System.Collections.ObjectModel.ObservableCollection<global::MovimentiMagazzino.Model.ElencoArticoli> LeggiArticoli(global::System.Int32 idclifor)
    {
        // Only the newest line per article is returned. A batch first copies all matching lines
        // into the temp table #appoggio. ROW_NUMBER then numbers each article's lines from the
        // latest DataDocumento down, and only Seq=1 is kept. For example, an article moved on two
        // documents yields just the row from the later document. If two lines share the latest
        // date, which one is kept is not defined.
        global::System.Collections.ObjectModel.ObservableCollection<global::MovimentiMagazzino.Model.ElencoArticoli> Listaarticoli = new global::System.Collections.ObjectModel.ObservableCollection<global::MovimentiMagazzino.Model.ElencoArticoli>();
        string strSql = string.Format("select movimentimagazzinoarticoli.IdArticolo, ");
        strSql = strSql + "movimentimagazzinoarticoli.PrezzoUnitarioImputato, movimentimagazzinoarticoli.Sconto01, movimentimagazzinoarticoli.Sconto02, movimentimagazzinoarticoli.Sconto03, movimentimagazzinoarticoli.ScontoImporto, ";
        strSql = strSql + "movimentimagazzinoarticoli.IdDocumentoMagazzino, ";
        strSql = strSql + "articoli.Codice, articoli.Descrizione, ";
        strSql = strSql + "produttori.Codice as produttore, ";
        strSql = strSql + "documentimagazzino.Descrizione as descrizionedocmag, ";
        strSql = strSql + "movimentimagazzino.DataDocumento ";
        strSql = strSql + "into #appoggio ";
        strSql = strSql + "from movimentimagazzinoarticoli ";
        strSql = strSql + "inner join articoli on articoli.id = movimentimagazzinoarticoli.IdArticolo ";
        strSql = strSql + "left outer join produttori on produttori.Id = articoli.IdProduttore ";
        strSql = strSql + "inner join movimentimagazzino on movimentimagazzino.id = movimentimagazzinoarticoli.IdMovimentoMagazzino ";
        strSql = strSql + "inner join documentimagazzino on documentimagazzino.id = movimentimagazzinoarticoli.IdDocumentoMagazzino ";
        strSql = strSql + "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzino.IdClifor = @idclifor and movimentimagazzinoarticoli.IdArticolo is not null ";
        // A null swEsclusioneRicercaPrezzi counts as not excluded, so only documents with the flag
        // set to a non-zero value are dropped. Documents whose TipoDocumento is 'AF' are always
        // dropped.
        strSql = strSql + "and (documentimagazzino.swEsclusioneRicercaPrezzi is null or documentimagazzino.swEsclusioneRicercaPrezzi = 0) ";
        strSql = strSql + "and documentimagazzino.TipoDocumento <> 'AF'; ";
        strSql = strSql + "SELECT* FROM(SELECT ROW_NUMBER() OVER(PARTITION BY Idarticolo ORDER BY DataDocumento DESC) AS Seq,*FROM #appoggio) t WHERE Seq=1 ";
        using (LibreriaDBContext CtxDB = new LibreriaDBContext())
        {
            using (DbCommand cmd = CtxDB.Database.GetDbConnection().CreateCommand())
            {
                cmd.CommandText = strSql;
                cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", Libreria.InfoGlobali.IdAziendaCorrente, DbType.Int32));
                cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));
                // The connection is opened explicitly because the command runs on the context's
                // own DbConnection, outside EF's query pipeline.
                CtxDB.Database.OpenConnection();
                // The timeout is 600 seconds, because the temp-table batch can scan every movement
                // line of the company and client or supplier.
                cmd.CommandTimeout = 600;
                using (DbDataReader reader = cmd.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        // IdArticolo, Codice, Descrizione, DataDocumento, IdDocumentoMagazzino and
                        // descrizionedocmag are cast with no DBNull check. A NULL in any of them
                        // makes the cast throw. IdArticolo cannot be NULL here because the WHERE
                        // clause filters it out, so the .Value on IdArticolo below is always safe.
                        int? idarticolo = (int?)reader["IdArticolo"];
                        string codicearticolo = (string)reader["Codice"];
                        string descrizionearticolo = (string)reader["Descrizione"];
                        DateTime datadocumento = (DateTime)reader["DataDocumento"];
                        int iddocumentoriferimento = (int)reader["IdDocumentoMagazzino"];
                        string descrizionedocumentoriferimento = (string)reader["descrizionedocmag"];
                        // The manufacturer comes from a left outer join, so it may be missing. A
                        // missing manufacturer becomes an empty string, while a missing price or
                        // discount stays null.
                        string produttore = string.Empty;
                        decimal? prezzoUnitario = null;
                        decimal? sconto01 = null;
                        decimal? sconto02 = null;
                        decimal? sconto03 = null;
                        decimal? sconto04 = null;

                        if (reader["produttore"] != DBNull.Value)
                            produttore = (string)reader["produttore"];
                        if (reader["PrezzoUnitarioImputato"] != DBNull.Value)
                            prezzoUnitario = (decimal?)reader["PrezzoUnitarioImputato"];
                        if (reader["Sconto01"] != DBNull.Value)
                            sconto01 = (decimal?)reader["Sconto01"];
                        if (reader["Sconto02"] != DBNull.Value)
                            sconto02 = (decimal?)reader["Sconto02"];
                        if (reader["Sconto03"] != DBNull.Value)
                            sconto03 = (decimal?)reader["Sconto03"];
                        // ScontoImporto is read into sconto04 and written to the model's
                        // ScontoImporto.
                        if (reader["ScontoImporto"] != DBNull.Value)
                            sconto04 = (decimal?)reader["ScontoImporto"];
                        MovimentiMagazzino.Model.ElencoArticoli RowArticolo = new MovimentiMagazzino.Model.ElencoArticoli();
                        RowArticolo.IdArticolo = idarticolo.Value;
                        RowArticolo.Codice = codicearticolo;
                        RowArticolo.Descrizione = descrizionearticolo;
                        RowArticolo.Produttore = produttore;
                        RowArticolo.DocumentoMagazzino = descrizionedocumentoriferimento;
                        RowArticolo.IdDocumento = iddocumentoriferimento;
                        RowArticolo.DataDocumento = datadocumento;
                        RowArticolo.PrezzoUnitario = prezzoUnitario;
                        RowArticolo.Sconto01 = sconto01;
                        RowArticolo.Sconto02 = sconto02;
                        RowArticolo.Sconto03 = sconto03;
                        RowArticolo.ScontoImporto = sconto04;
                        Listaarticoli.Add(RowArticolo);
                    }
                }
            }

            // Rows are re-sorted by article description, then by document description in
            // descending order. The SQL order is therefore discarded.
            ObservableCollection<MovimentiMagazzino.Model.ElencoArticoli> DatatableFinale = new ObservableCollection<MovimentiMagazzino.Model.ElencoArticoli>(Listaarticoli.OrderBy(a => a.Descrizione).ThenByDescending(y => y.DocumentoMagazzino));
            return DatatableFinale;
        }
    }

    /// <summary>
    /// Looks up a movement that matches all six values and returns its Id, or null if there is
    /// none. If several movements match, the Id of the first one found is returned.
    /// </summary>
    internal int? ctrMovimentoTrasferimento(short idazienda, DateTime datadocumento, int iddocumento, string numerodocumento, int iddeposito, int iddepositocollegato)
    {
        int? iddocumentocollegato = null;

        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            var rowdoc = CtxProvider.movimentimagazzino.FirstOrDefault(x => x.IdAzienda == idazienda && x.IdDocumentiMagazzino == iddocumento && x.DataDocumento == datadocumento && x.NumeroDocumento == numerodocumento && x.IdDeposito == iddeposito && x.IdDepositoCollegato == iddepositocollegato);
            if (rowdoc != null)
                iddocumentocollegato = rowdoc.Id;
        }
        return iddocumentocollegato;
    }

    /// <summary>
    /// Sums QuantitaImputata over all article lines that point to the movement idmovmag through
    /// IdCarico, for a single article.
    /// </summary>
    internal decimal? LeggiPdCarico(int idmovmag, int idarticolo)
    {
        decimal? quantita = null;
        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            string strsql = "select sum(QuantitaImputata) as qta ";
            strsql = strsql + "from movimentimagazzinoarticoli ";
            strsql = strsql + "where movimentimagazzinoarticoli.IdCarico = @idmovmag and movimentimagazzinoarticoli.IdArticolo = @idarticolo";
            using (DbCommand cmd = CtxProvider.Database.GetDbConnection().CreateCommand())
            {
                cmd.CommandText = strsql;
                cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idmovmag", idmovmag, DbType.Int32));
                cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idarticolo", idarticolo, DbType.Int32));
                CtxProvider.Database.OpenConnection();

                using (DbDataReader reader = cmd.ExecuteReader())
                {
                    while (reader.Read())
                    {
                        // SUM always returns exactly one row. If no lines match, that row holds
                        // NULL, so the method returns null rather than 0. The break stops after
                        // the first row.
                        if (reader["qta"] != DBNull.Value)
                            quantita = (decimal?)reader["qta"];
                        break;
                    }
                }
            }
        }
        return quantita;
    }

    public void CancellaProvvigioni(int idmovimento)
    {
        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            // The entity is wrapped in an anonymous type and then unwrapped, but the objects are
            // still instances tracked by the context. Remove can therefore mark them for deletion.
            IQueryable<provvigioni> Listaprovvigioni = CtxProvider.provvigioni.Where(Tprovv => Tprovv.Idmovimentimagazzino == idmovimento);
            List<provvigioni> ListaprovvigioniFinale = Listaprovvigioni.Select(Tprovv => new { provvigione = Tprovv }).AsEnumerable().Select(Tprovv => Tprovv.provvigione).ToList();
            foreach (var r in ListaprovvigioniFinale)
            {
                CtxProvider.provvigioni.Remove(r);
            }
            // All the deletions go to the database in this single save. If no commissions match,
            // nothing is removed.
            Libreria.GestioneDB.Salvadati(CtxProvider);
        }
    }

    internal ObservableCollection<MovimentiMagazzino.Model.Corrispettivi> GetCorrispettivi(int idattivita, int sezionale, DateTime datacorrispettivo)
    {
        ObservableCollection<MovimentiMagazzino.Model.Corrispettivi> Listacorrispettivi = new ObservableCollection<MovimentiMagazzino.Model.Corrispettivi>();
        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            // DataCorrispettivi is compared for exact equality, so any time part of the date must
            // match the stored value.
            var queryprovider = CtxProvider.corrispettivi.Where(Tcorris => Tcorris.IdAttivita == idattivita && Tcorris.Sezionale == sezionale && Tcorris.DataCorrispettivi == datacorrispettivo);
            // The query is materialized before the context is disposed. Each entity is then
            // passed, together with a new model instance, to CopiaProprieta, and only the model is
            // returned.
            var queryFinale = queryprovider.Select(Tcorris => new { corris = Tcorris }).AsEnumerable().ToList();
            foreach (var item in queryFinale)
            {
                MovimentiMagazzino.Model.Corrispettivi ForModel = new MovimentiMagazzino.Model.Corrispettivi();
                Libreria.GestioneDB.CopiaProprieta(item.corris, ForModel);
                Listacorrispettivi.Add(ForModel);
            }
        }
        return Listacorrispettivi;
    }

    /// <summary>
    /// Follows the same filter-and-copy path as GetCorrispettivi, but for the account lines of the
    /// cash receipts.
    /// </summary>
    internal ObservableCollection<MovimentiMagazzino.Model.Corrispettiviconti> GetCorrispettiviConti(int idattivita, int sezionale, DateTime datacorrispettivo)
    {
        ObservableCollection<MovimentiMagazzino.Model.Corrispettiviconti> Listacorrispettivi = new ObservableCollection<MovimentiMagazzino.Model.Corrispettiviconti>();
        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            var queryprovider = CtxProvider.corrispettiviconti.Where(Tcorrisc => Tcorrisc.IdAttivita == idattivita && Tcorrisc.Sezionale == sezionale && Tcorrisc.DataCorrispettivi == datacorrispettivo);
            var queryFinale = queryprovider.Select(Tcorrisc => new { corris = Tcorrisc }).AsEnumerable().ToList();
            foreach (var item in queryFinale)
            {
                MovimentiMagazzino.Model.Corrispettiviconti ForModel = new MovimentiMagazzino.Model.Corrispettiviconti();
                Libreria.GestioneDB.CopiaProprieta(item.corris, ForModel);
                Listacorrispettivi.Add(ForModel);
            }
        }
        return Listacorrispettivi;
    }

    internal void AggiornaCorrispettivi(ObservableCollection<MovimentiMagazzino.Model.Corrispettivi> listacorrispettivi)
    {
        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            // Each branch reassigns RowCorris before using it, so this first instance is never
            // saved.
            Libreria.Model.corrispettivi RowCorris = new Libreria.Model.corrispettivi();
            foreach (var itemc in listacorrispettivi)
            {
                // A zero amount means delete. An item with Id 0 and zero amount was never stored,
                // so it is skipped. First throws if a non-zero Id has no matching row.
                if (itemc.ImportoCorrispettivo == 0m)
                {
                    if (itemc.Id != 0)
                    {
                        RowCorris = CtxProvider.corrispettivi.First(x => x.Id == itemc.Id);
                        CtxProvider.corrispettivi.Remove(RowCorris);
                    }
                }
                else
                {
                    // An item with Id 0 becomes a new row that is added after the copy. An item
                    // with a stored Id is loaded and overwritten in place, and its changes are
                    // detected when the context is saved.
                    RowCorris = new Libreria.Model.corrispettivi();
                    if (itemc.Id != 0)
                        RowCorris = CtxProvider.corrispettivi.First(x => x.Id == itemc.Id);
                    Libreria.GestioneDB.CopiaProprieta(itemc, RowCorris);
                    if (itemc.Id == 0)
                        CtxProvider.corrispettivi.Add(RowCorris);
                }
            }
            // Inserts, updates and deletes for the whole list are committed in one call. A lookup
            // failure in the loop therefore stops the method before anything is saved.
            Libreria.GestioneDB.Salvadati(CtxProvider);
        }
    }

    internal void AggiornaCorrispettiviConti(ObservableCollection<MovimentiMagazzino.Model.Corrispettiviconti> listacorrispettiviconti)
    {
        using (LibreriaDBContext CtxProvider = new LibreriaDBContext())
        {
            Libreria.Model.corrispettiviconti RowCorris = new Libreria.Model.corrispettiviconti();
            foreach (var itemc in listacorrispettiviconti)
            {
                // Applies the same zero-means-delete and Id-0-means-insert rules as
                // AggiornaCorrispettivi, using Importo.
                if (itemc.Importo == 0)
                {
                    if (itemc.Id != 0)
                    {
                        RowCorris = CtxProvider.corrispettiviconti.First(x => x.Id == itemc.Id);
                        CtxProvider.corrispettiviconti.Remove(RowCorris);
                    }
                }
                else
                {
                    RowCorris = new Libreria.Model.corrispettiviconti();
                    if (itemc.Id != 0)
                        RowCorris = CtxProvider.corrispettiviconti.First(x => x.Id == itemc.Id);
                    Libreria.GestioneDB.CopiaProprieta(itemc, RowCorris);
                    // An empty CodiceIva is turned into null after the copy, so the column stores
                    // NULL instead of an empty string. If this step came before CopiaProprieta,
                    // the copy would bring the empty value back.
                    if (string.IsNullOrEmpty(itemc.CodiceIva))
                        RowCorris.CodiceIva = null;
                    if (itemc.Id == 0)
                        CtxProvider.corrispettiviconti.Add(RowCorris);
                }
            }
            Libreria.GestioneDB.Salvadati(CtxProvider);
        }
    }

    /// <summary>
    /// The open item is updated first. Then every due date that carries an IdEffetto has bridator bill
    /// updated for the customer or supplier. Due dates whose IdEffetto is null or zero are skipped.
    /// </summary>
    internal void AggiornaClifor(Libreria.PartiteAperte.Partite PartitaAperta, bool? swraggruppamento)
    {
        Libreria.PartiteAperte.AggiornaPartita(PartitaAperta);
        foreach (var itemscadenza in PartitaAperta.ListaScadenze)
        {
            // Each bill receives the due date's own Id and the open item's IdClifor. The
            // swraggruppamento value is passed along unchanged, including when it is null.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(itemscadenza.IdEffetto))
                LibreriaMagazzino.Effetti.AggiornaEffettoClifor(itemscadenza.IdEffetto, PartitaAperta.IdClifor, itemscadenza.Id, swraggruppamento);
        }
    }
}
