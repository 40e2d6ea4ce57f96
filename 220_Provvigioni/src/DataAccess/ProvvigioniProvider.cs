/*
 * Reads and writes agents, customers, commissions, monthly budgets and links between commissions
 * and agent invoices through LibreriaDBContext. Each data method opens its own short-lived
 * context, and the class holds no fields, so no state is shared between calls. LeggiProvvigioni is
 * the central read: a raw SQL batch builds the commission rows, which are then completed in memory
 * from GetAgenti and ArchiviProvider.GetDocumentiMagazzino. LeggiBudget and
 * LeggiProvvigioniFtAgente both build on it. Most reads fill model objects with
 * GestioneDB.CopiaProprieta, writes persist through GestioneDB.Salvadati, and CambioAgente runs
 * two direct SQL updates instead.
 */
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;

using LibreriaMagazzino;
using LibreriaMagazzino.DataAccess;

using Provvigioni.DataAccess;
using Provvigioni.Model;

using Libreria;
using Libreria.Model;
using LibreriaMagazzino.Model;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;
using MessageBox = System.Windows.MessageBox;
using MovimentiMagazzino = Provvigioni.Model.MovimentiMagazzino;


namespace Provvigioni.DataAccess
{
    /// <summary>
    /// Has no fields, so one instance can serve any number of calls, and calls do not depend on
    /// each other's order.
    /// </summary>
    public class ProvvigioniProvider
    {
        public ProvvigioniProvider()
        {
        }

        /// <summary>
        /// Returns every row of db.agenti, with no IdAziende filter, unlike DatiAgenti. The
        /// customer code, tax data and descriptions come from the linked clifor and anagrafica. The
        /// query is enumerated while the context is still open, so the whole result is built before
        /// the context is disposed.
        /// </summary>
        public ObservableCollection<ListaAgenti> GetAgenti()
        {

            ObservableCollection<ListaAgenti> lista = new ObservableCollection<ListaAgenti>();

            lista.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The anagrafica and clifor keys are projected as IdAnagrafica and Idclifor so
                // that they stay apart from the agent's own Id in the copied item.
                var query = from Tagenti in db.agenti
                            select new { Tagenti.Id, IdAnagrafica = Tagenti.clifor.anagrafica.Id, Tagenti.clifor.Codice , Tagenti.clifor.anagrafica.RagionprineVane, Tagenti.clifor.anagrafica.PartitaIva, Tagenti.clifor.anagrafica.CodiceFiscale, 
                                         Tagenti.clifor.anagrafica.RicercaBreve, Tagenti.clifor.anagrafica.DescrizioneInterna, Idclifor = Tagenti.clifor.Id };

                foreach (var Tbl in query)
                {
                    ListaAgenti newItem = new ListaAgenti();
                    GestioneDB.CopiaProprieta(Tbl, newItem);

                    // An empty or null internal description falls back to the company name. For
                    // example, a row with DescrizioneInterna "" and RagionprineVane "X" gives "X".
                    if (string.IsNullOrEmpty(Tbl.DescrizioneInterna))
                        newItem.DescrizioneInterna = Tbl.RagionprineVane;
                    else
                        newItem.DescrizioneInterna = Tbl.DescrizioneInterna;

                    lista.Add(newItem);
                }
            }

            return lista;
        }

        /// <summary>
        /// Loads only the agents whose IdAziende matches InfoGlobali.IdAziendaCorrente. Each agent
        /// comes with its own commission-rate rows and sub-agent rows, copied into fresh model
        /// collections.
        /// </summary>
        internal ObservableCollection<LibreriaMagazzino.Model.Agenti> DatiAgenti()
        {

            ObservableCollection<LibreriaMagazzino.Model.Agenti> lista = new ObservableCollection<LibreriaMagazzino.Model.Agenti>();
            LibreriaMagazzino.Model.Agenti NewAgente;


            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var queryagenti = db.agenti.Where(Tagenti => Tagenti.IdAziende == InfoGlobali.IdAziendaCorrente);

                var query = from Tagenti in queryagenti
                            select new { agente = Tagenti, codice = Tagenti.clifor.Codice , ragionprinevane = Tagenti.clifor.anagrafica.RagionprineVane ,  provvigioni = (from Tprovv in Tagenti.agentiprovvigioni select Tprovv), sub = (from Tsub in Tagenti.agentisubagenti select Tsub) };

                // ToList runs the query once, with the nested commission and sub-agent sets,
                // before the loop copies anything. The inner foreach loops then work on data
                // already in memory.
                foreach (var Tbl in query.ToList())
                {
                    NewAgente = new LibreriaMagazzino.Model.Agenti();
                    GestioneDB.CopiaProprieta(Tbl.agente, NewAgente);
                    NewAgente.Codice = Tbl.codice;
                    NewAgente.RagionprineVane = Tbl.ragionprinevane;

                    // Both collections are created even when the agent has no rows, so callers get
                    // an empty collection rather than null.
                    NewAgente.Provvigioni = new ObservableCollection<LibreriaMagazzino.Model.Agentiprovvigioni>();
                    NewAgente.SubAgenti = new ObservableCollection<LibreriaMagazzino.Model.Agentisubagenti>();
                    
                    foreach (var TbProv in Tbl.provvigioni)
                    {
                        Agentiprovvigioni Pr = new Agentiprovvigioni();
                        GestioneDB.CopiaProprieta(TbProv, Pr);

                        NewAgente.Provvigioni.Add(Pr);

                    }

                    foreach (var TbSub in Tbl.sub)
                    {
                        Agentisubagenti Tsub = new Agentisubagenti();
                        GestioneDB.CopiaProprieta(TbSub, Tsub);

                        NewAgente.SubAgenti.Add(Tsub);

                    }


                    lista.Add(NewAgente);
                }
            }

            return lista;
        }

        /// <summary>
        /// Returns every clifor row, with no company filter, joined to its anagrafica for names and
        /// tax codes. DescrizioneInterna uses the same fallback rule as GetAgenti.
        /// </summary>
        public ObservableCollection<Clienti> GetClienti()
        {

            ObservableCollection<Clienti> lista = new ObservableCollection<Clienti>();

            lista.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var query = from Tclifor in db.clifor
                            select new { Tclifor.Id, Tclifor.IdAnagrafica, Tclifor.anagrafica.RagionprineVane, Tclifor.Codice,
                                         Tclifor.anagrafica.CodiceFiscale, Tclifor.anagrafica.PartitaIva,
                                         Tclifor.anagrafica.DescrizioneInterna, Tclifor.anagrafica.RicercaBreve};

                foreach (var Tbl in query)
                {

                    Clienti newItem = new Clienti();
                    GestioneDB.CopiaProprieta(Tbl, newItem);

                    // Same rule as in GetAgenti: a missing internal description is replaced by the
                    // company name.
                    if (string.IsNullOrEmpty(Tbl.DescrizioneInterna))
                        newItem.DescrizioneInterna = Tbl.RagionprineVane;
                    else
                        newItem.DescrizioneInterna = Tbl.DescrizioneInterna;

                    lista.Add(newItem);

                }
            }

            return lista;

        }

        /// <summary>
        /// Builds the commission list from a raw SQL batch, then completes each row in memory with
        /// the document's code, type and stock sign, the agent's code and a numeric document
        /// number. A 0 id or a null date disables that filter. GetAgenti and GetDocumentiMagazzino
        /// are called before the context opens, so every row can be looked up without further
        /// queries.
        /// </summary>
        public ObservableCollection<ElencoProvvigioni> LeggiProvvigioni(int idagente, int idcliente, int iddocumento, DateTime? dalladata, DateTime? alladata)
        {

            // Loaded once up front so that the per-row agent lookup below stays in memory and does
            // not hit the database for every reader row.
            ObservableCollection<ListaAgenti> agenti = GetAgenti();
            ElencoProvvigioni newItem;
            ObservableCollection<ElencoProvvigioni> lista = new ObservableCollection<ElencoProvvigioni>();

            var documenti = ArchiviProvider.GetDocumentiMagazzino();

            lista.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                // Ten minutes, because the batch scans the whole commission table whenever the
                // filters are left at 0 or null. The command built below sets bridator own
                // CommandTimeout too, since this setting applies to commands that EF runs itself.
                db.Database.SetCommandTimeout(600);

                string commandText = string.Empty;

                // Builds one batch run on the same open connection: #appoggio1 holds one row per
                // commission with idpartita defaulted to 0, #appoggio2 pairs each commission with
                // bridator ledger entry, then the update copies the entry id across and the final
                // select returns the rows. The temp tables exist only for this connection, so the
                // statements must stay in one command text.
                commandText = "select provvigioni.Id as idprovvigione, provvigioni.IdAgente, provvigioni.Imponibile, provvigioni.ImportoProvvigioni, provvigioni.swCalcoloBloccato, ";
                commandText += "       clifor.Id as idclifor, clifor.Codice as codiceclifor, ";
                commandText += "       movimentimagazzino.Id as idmovmag, movimentimagazzino.IdDocumentiMagazzino, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, ";
                // FtAgente is the sum of every agent-invoice amount linked to the commission. It
                // is NULL when the commission has no links, because SUM over no rows yields NULL.
                commandText += "       (select sum(ImportoFatturaAgente) from provvigionifatturaagente where provvigionifatturaagente.IdProvvigione = provvigioni.Id) as FtAgente ";
                commandText += "       , idpartita = 0 ";
                commandText += "into #appoggio1 ";
                commandText += "from provvigioni ";
                commandText += "inner join movimentimagazzino on movimentimagazzino.Id = provvigioni.Idmovimentimagazzino ";
                commandText += "inner join clifor on clifor.id = movimentimagazzino.IdClifor ";
                // Each filter is skipped when bridator parameter is 0 or null, so passing 0 for all ids
                // and null for both dates returns every commission.
                commandText += "where (@idagente = 0 or provvigioni.IdAgente = @idagente) ";
                commandText += "      and (@idcliente = 0 or clifor.Id = @idcliente) ";
                commandText += "      and (@iddocumento = 0 or movimentimagazzino.IdDocumentiMagazzino = @iddocumento) ";
                commandText += "      and (@dalladata is null or movimentimagazzino.DataDocumento >= @dalladata) ";
                commandText += "      and (@alladata is null or movimentimagazzino.DataDocumento <= @alladata); ";
                commandText += "select provvigioni.Id as idprovvigione, partite.Id as idpartita ";
                commandText += "into #appoggio2 ";
                commandText += "from provvigioni ";
                commandText += "inner join movimentimagazzino on movimentimagazzino.Id = provvigioni.Idmovimentimagazzino ";
                commandText += "left outer join partite on partite.IdMovimentimagazzino = provvigioni.Idmovimentimagazzino ";
                commandText += "where (@idagente = 0 or provvigioni.IdAgente = @idagente) ";
                commandText += "      and (@idcliente = 0 or movimentimagazzino.IdClifor = @idcliente) ";
                commandText += "      and (@iddocumento = 0 or movimentimagazzino.IdDocumentiMagazzino = @iddocumento) ";
                commandText += "      and (@dalladata is null or movimentimagazzino.DataDocumento >= @dalladata) ";
                commandText += "      and (@alladata is null or movimentimagazzino.DataDocumento <= @alladata); ";

                // Movements with no ledger entry produce NULL idpartita rows through the left
                // join. Deleting them means those commissions keep the default 0 from #appoggio1.
                commandText += "delete from #appoggio2 where idpartita is null; ";


                // Copies the ledger entry id onto each matching commission row. Rows with no match
                // in #appoggio2 keep idpartita = 0.
                commandText += "UPDATE #appoggio1 SET #appoggio1.idpartita = #appoggio2.idpartita ";
                commandText += "FROM #appoggio1 ";
                commandText += "INNER JOIN #appoggio2  on #appoggio1.idprovvigione = #appoggio2.idprovvigione; ";
                // Only this last select returns rows, so the reader sees #appoggio1 after the
                // update.
                commandText += "select * from #appoggio1; ";

                using (var dbCommand = db.Database.GetDbConnection().CreateCommand())
                {

                    dbCommand.CommandText = commandText;

                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idagente", idagente, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idcliente", idcliente, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@iddocumento", iddocumento, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@dalladata", dalladata, DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@alladata", alladata, DbType.DateTime));

                    // The connection is opened explicitly so that it stays open for the whole
                    // batch and the temp tables survive between bridator statements.
                    db.Database.OpenConnection();
                    dbCommand.CommandTimeout = 600;

                    using (var reader = dbCommand.ExecuteReader())
                    {
                        while (reader.Read())
                        {

                            newItem = new ElencoProvvigioni();

                            // These casts expect non-null columns. Only the fields checked against
                            // DBNull below may be missing in the database.
                            newItem.Id = (int)reader["idprovvigione"];
                            newItem.IdAgente = (int)reader["IdAgente"];

                            if (!(reader["Imponibile"] == DBNull.Value))
                                newItem.Imponibile = (decimal)reader["Imponibile"];
                            if (!(reader["ImportoProvvigioni"] == DBNull.Value))
                                newItem.Provvigione = (decimal)reader["ImportoProvvigioni"];
                            if (!(reader["swCalcoloBloccato"] == DBNull.Value))
                                if (!(reader["swCalcoloBloccato"] == DBNull.Value))
                                    newItem.swCalcoloBloccato = (bool?)reader["swCalcoloBloccato"];

                            newItem.IdCliente = (int)reader["idclifor"];
                            newItem.CodiceCliente = (int)reader["codiceclifor"];
                            newItem.IdMovimentoMagazzino = (int)reader["idmovmag"];
                            newItem.IdDocumentoMagazzino = (int)reader["IdDocumentiMagazzino"];
                            newItem.DataDocumento = (DateTime)reader["DataDocumento"];

                            if (!(reader["NumeroDocumento"] == DBNull.Value))
                                newItem.NumeroDocumento = (string)reader["NumeroDocumento"];


                            // Because #appoggio1 defaults idpartita to 0, this is 0 rather than
                            // DBNull when the commission has no ledger entry. Callers can treat
                            // IdPartita 0 as "no entry".
                            if (!(reader["IdPartita"] == DBNull.Value))
                                newItem.IdPartita = (int)reader["IdPartita"];

                            // First throws InvalidOperationException if the movement's document id
                            // is missing from the list returned by GetDocumentiMagazzino.
                            var doc = documenti.First(x => x.Id == newItem.IdDocumentoMagazzino);


                            newItem.DocumentoMagazzino = doc.Codice;
                            newItem.TipoDocumentoMagazzino = doc.TipoDocumento;
                            newItem.EsistenzaQuantita = doc.EsistenzaQuantita;

                            if (!(reader["FtAgente"] == DBNull.Value))
                                newItem.ImportoFtAgente = (decimal?)reader["FtAgente"];

                            // The numeric part of the document number gives a sort key. For
                            // example, numbers "9" and "10" then sort as 9 before 10, not as text.
                            if (!string.IsNullOrEmpty(newItem.NumeroDocumento))
                                newItem.NumeroDocumentoNumero = (int)VarieMagazzino.EstraiNumero(newItem.NumeroDocumento);

                            // Documents of type "NC" have both amounts negated after reading. For
                            // example, Imponibile 200 and Provvigione 10 become -200 and -10. Code
                            // that compares amounts, like LeggiProvvigioniFtAgente, uses Math.Abs
                            // for this reason.
                            if (newItem.TipoDocumentoMagazzino == "NC")
                            {
                                newItem.Imponibile = newItem.Imponibile * -1;
                                newItem.Provvigione = newItem.Provvigione * -1;
                            }

                            // CodiceAgente comes from the GetAgenti list. First throws if the
                            // commission's IdAgente has no agent row.
                            newItem.CodiceAgente = agenti.First(x => x.Id == newItem.IdAgente).Codice;

                            lista.Add(newItem);

                        }

                        reader.Close();
                    }
                }

            }

            // The final order is agent code, then document date, then numeric document number.
            // This sort happens in memory, after the reader has been fully consumed.
            return new ObservableCollection<ElencoProvvigioni>(lista.OrderBy(a => a.CodiceAgente).ThenBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumentoNumero));


        }

        /// <summary>
        /// Writes back only the commission amount and the blocked-calculation flag. Every other
        /// field of the item is ignored. First throws when no commission has that Id.
        /// </summary>
        internal void AggiornaProvvigione(ElencoProvvigioni provvigione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                provvigioni sinc = db.provvigioni.First(x => x.Id == provvigione.Id);
                sinc.ImportoProvvigioni = provvigione.Provvigione;
                sinc.swCalcoloBloccato = provvigione.swCalcoloBloccato;

                GestioneDB.Salvadati(db);
            }
        }


        /// <summary>
        /// Returns only the Id of each movement that passes the filters, using the same
        /// 0-or-null-means-no-filter convention as LeggiProvvigioni.
        /// </summary>
        public ObservableCollection<MovimentiMagazzino> LeggiMovimenti(int idagente, int idcliente, int iddocumento, DateTime? dalladata, DateTime? alladata)
        {

            MovimentiMagazzino newItem;
            ObservableCollection<MovimentiMagazzino> lista = new ObservableCollection<MovimentiMagazzino>();

            lista.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Here the agent filter is on the movement's own IdAgente, not on the
                // commission's. Only movements whose document has swCalcoloProvvigioni true and
                // TipoRichiesta "C" are returned.
                var UltMovimenti = db.movimentimagazzino.Where(Tmovmag => (idagente == 0 || Tmovmag.IdAgente == idagente) &&
                                                                   (idcliente == 0 || Tmovmag.clifor.Id == idcliente) &&
                                                                   (iddocumento == 0 || Tmovmag.IdDocumentiMagazzino == iddocumento) &&
                                                                   (dalladata == null || Tmovmag.DataDocumento >= dalladata) &&
                                                                   (alladata == null || Tmovmag.DataDocumento <= alladata) &&
                                                                   (Tmovmag.documentimagazzino.swCalcoloProvvigioni == true && Tmovmag.documentimagazzino.TipoRichiesta == "C"));

                var query = from Tmovmag in UltMovimenti
                            select new { Tmovmag.Id };

                foreach (var Tbl in query)
                {
                    newItem = new MovimentiMagazzino();
                    GestioneDB.CopiaProprieta(Tbl, newItem);
                    lista.Add(newItem);

                }
            }

            return lista;

        }

        /// <summary>
        /// Returns 14 rows for one agent and year. It gives one row per month from 1 to 12, with
        /// stored budget rows where present and empty rows elsewhere. Fatturato is accumulated from
        /// that year's commissions, and a Mese 13 "TOTALI" row is added. Rows with Id 0 are
        /// placeholders not yet stored.
        /// </summary>
        internal ObservableCollection<Agentibudget> LeggiBudget(int idagente, int esercizioBudget)
        {
            ObservableCollection<Agentibudget> listaBudget = new ObservableCollection<Agentibudget>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                var query1 = from Tbud in db.agentibudget
                             where Tbud.IdAgente == idagente && Tbud.Esercizio == esercizioBudget
                             select new { bud = Tbud };

                foreach (var Tbl in query1.ToList())
                {
                    Agentibudget newItem = new Agentibudget();

                    newItem.Id = Tbl.bud.Id;
                    newItem.IdAgente = Tbl.bud.IdAgente;
                    newItem.Esercizio = Tbl.bud.Esercizio;
                    newItem.Mese = Tbl.bud.Mese;
                    newItem.ImportoBudget = Tbl.bud.ImportoBudget;

                    // Mese.Value expects every stored budget row to have a month. A null month
                    // would throw here.
                    newItem.DescrizioneMese = InfoGlobali.DescrizioneMese(newItem.Mese.Value);

                    listaBudget.Add(newItem);
                }
            }

            Agentibudget elemento;
            // Fills any missing month with an unsaved row (Id 0) so that the screen always shows
            // all twelve months. For example, if only months 1 and 3 are stored, ten placeholder
            // rows are added.
            for (int mese = 1; mese < 13; mese++)
            {
                elemento = new Agentibudget();
                elemento = listaBudget.FirstOrDefault(m => m.Mese == mese);
                if (elemento == null)
                {
                    elemento = new Agentibudget();
                    elemento.IdAgente = idagente;
                    elemento.Esercizio = esercizioBudget;
                    elemento.Mese = mese;
                    elemento.DescrizioneMese = InfoGlobali.DescrizioneMese(mese);

                    listaBudget.Add(elemento);
                }
            }

            ObservableCollection<ElencoProvvigioni> Provvigioni = new ObservableCollection<ElencoProvvigioni>();
            // Uses the whole calendar year, January 1 to December 31, for the agent, with no
            // customer or document filter. NC amounts arrive already negated from
            // LeggiProvvigioni.
            Provvigioni = LeggiProvvigioni(idagente, 0, 0, new DateTime(esercizioBudget, 1, 1), new DateTime(esercizioBudget, 12, 31));

            Agentibudget elementoMen;
            foreach (var prov in Provvigioni)
            {
                int mese = prov.DataDocumento.Month;
                // The twelve-month fill above guarantees a row for every month, so this First
                // always finds a match.
                elementoMen = listaBudget.First(m => m.Mese == mese);

                // A "-" stock sign adds the taxable amount to Fatturato, and a "+" sign subtracts
                // it. Any other sign leaves Fatturato untouched. For example, a "-" document of
                // 500 and a "+" document of 100 in March leave March at 400, if it started empty.
                switch (prov.EsistenzaQuantita)
                {
                    case "-":
                        elementoMen.Fatturato = FunzioniNumeriche.AggiungiValore(elementoMen.Fatturato, (decimal)prov.Imponibile);
                        break;
                    case "+":
                        elementoMen.Fatturato = FunzioniNumeriche.SottraiValore(elementoMen.Fatturato, (decimal)prov.Imponibile);
                        break;
                    default:
                        break;
                }
            }

            // The totals start as null and are summed over the twelve month rows only, because the
            // totals row is added after this loop.
            decimal? impbud = null;
            decimal? impfat = null;
            foreach (var item in listaBudget)
            {
                impbud = FunzioniNumeriche.AggiungiValore(impbud, item.ImportoBudget);
                impfat = FunzioniNumeriche.AggiungiValore(impfat, item.Fatturato);
            }
            Agentibudget ele = new Agentibudget();
            ele.IdAgente = idagente;
            ele.Esercizio = esercizioBudget;
            // Mese 13 marks the totals row. The OrderBy below puts it last, and the save and
            // delete methods skip it by this value.
            ele.Mese = 13;
            ele.DescrizioneMese = "TOTALI";
            ele.ImportoBudget = impbud;
            ele.Fatturato = impfat;
            listaBudget.Add(ele);

            return new ObservableCollection<Agentibudget>(listaBudget.OrderBy(m => m.Mese));
        }

        /// <summary>
        /// Saves every month row of a list like the one from LeggiBudget in a single Salvadati
        /// call. Rows with Id 0 are inserted with their agent, year and month. Other rows are
        /// loaded by Id and updated. Only ImportoBudget is written for existing rows.
        /// </summary>
        internal void AggiornaBudget(ObservableCollection<Agentibudget> ListaBudget)
        {

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Excludes the computed totals row, which has no database counterpart.
                foreach (var item in ListaBudget.Where(x => x.Mese != 13))
                {

                    agentibudget budget = new agentibudget();

                    // Id 0 marks a placeholder month created by LeggiBudget. It becomes a new
                    // agentibudget row carrying the same agent, year and month.
                    if (item.Id == 0)
                    {
                        budget = new agentibudget();
                        budget.IdAgente = item.IdAgente;
                        budget.Esercizio = item.Esercizio;
                        budget.Mese = item.Mese;

                        db.agentibudget.Add(budget);
                    }
                    else
                        budget = db.agentibudget.First(x => x.Id == item.Id);

                    budget.ImportoBudget = item.ImportoBudget;

                }

                GestioneDB.Salvadati(db);
            }

        }
        /// <summary>
        /// Single-row form of AggiornaBudget, with the same rule: Id 0 inserts a new row, any other
        /// Id updates ImportoBudget of the stored row. First throws if that Id no longer exists.
        /// </summary>
        internal void Aggiornabudget(Agentibudget budget)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                agentibudget bud = new agentibudget();

                if (budget.Id == 0)
                {
                    bud = new agentibudget();
                    bud.IdAgente = budget.IdAgente;
                    bud.Esercizio = budget.Esercizio;
                    bud.Mese = budget.Mese;

                    db.agentibudget.Add(bud);
                }
                else
                    bud = db.agentibudget.First(x => x.Id == budget.Id);

                bud.ImportoBudget = budget.ImportoBudget;


                GestioneDB.Salvadati(db);
            }

        }

        /// <summary>
        /// Deletes the stored budget rows of the list in one save, skipping the totals row.
        /// </summary>
        internal void CancellaBudget(ObservableCollection<Agentibudget> ListaBudget)
        {

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var item in ListaBudget.Where(x => x.Mese != 13))
                {

                    agentibudget budget = new agentibudget();

                    // Placeholder months (Id 0) were never stored, so there is nothing to remove
                    // for them.
                    if (item.Id != 0)
                    {
                        budget = db.agentibudget.First(x => x.Id == item.Id);
                        db.agentibudget.Remove(budget);
                    }

                }

                GestioneDB.Salvadati(db);
            }

        }

        /// <summary>
        /// The agent's invoices: the partite of the agent's clifor, with the taxable total of
        /// their VAT rows and the residual not yet linked to this agent's commissions (the same
        /// sign rule as the links made on screen: "+" documents give residual back).
        /// </summary>
        internal ObservableCollection<Partite> LeggiFattureAgente(int idclifor, int idagente)
        {
            ObservableCollection<Partite> lista = new ObservableCollection<Partite>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The partite are filtered only by clifor and ordered by date, then number. The
                // taxable total is the sum over the VAT rows of their primanota. Only the links
                // whose commission belongs to the given agent are brought along for the residual.
                var query = from Tpartite in db.partite
                            where Tpartite.IdClifor == idclifor
                            orderby Tpartite.DataDocumento, Tpartite.NumeroDocumento
                            select new { partita = Tpartite, imponibile = Tpartite.primanota.primanotaiva.Sum(x => x.Imponibile),
                                         collegamenti = (from Tftagente in Tpartite.provvigionifatturaagente
                                                         where Tftagente.provvigioni.IdAgente == idagente
                                                         select new { Tftagente.ImportoFatturaAgente, Tftagente.provvigioni.movimentimagazzino.documentimagazzino.EsistenzaQuantita }).ToList() };

                foreach (var Tbl in query.ToList())
                {
                    Partite newItem = new Partite();
                    GestioneDB.CopiaProprieta(Tbl.partita, newItem);
                    newItem.TotaleImponibile = Tbl.imponibile;
                    // The residual starts at the taxable total and is adjusted by each link. For
                    // example, a total of 1000 with a 300 link on a "-" document and a 100 link on
                    // a "+" document gives 1000 - 300 + 100 = 800.
                    newItem.Residuo = newItem.TotaleImponibile;
                    foreach (var collegamento in Tbl.collegamenti)
                    {
                        if (collegamento.EsistenzaQuantita == "+")
                            newItem.Residuo = newItem.Residuo.AggiungiValore(collegamento.ImportoFatturaAgente);
                        else
                            newItem.Residuo = newItem.Residuo.SottraiValore(collegamento.ImportoFatturaAgente);
                    }
                    lista.Add(newItem);
                }
            }

            return lista;
        }

        /// <summary>
        /// The agent's commissions that the invoice can take: those not yet covered by agent
        /// invoices and those already linked to it, each with its links.
        /// </summary>
        internal ObservableCollection<ElencoProvvigioni> LeggiProvvigioniFtAgente(int idagente, Partite partita)
        {
            // Reads every commission of the agent with no customer, document or date limit. The
            // batch in LeggiProvvigioni then runs over the agent's full history.
            ObservableCollection<ElencoProvvigioni> elenco = LeggiProvvigioni(idagente, 0, 0, null, null);

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // All the agent's links are fetched once and matched per commission in memory,
                // rather than with one query per commission.
                var collegamenti = db.provvigionifatturaagente.Where(x => x.provvigioni.IdAgente == idagente).ToList();

                foreach (var item in elenco)
                {
                    item.ListaFtAgente = new ObservableCollection<Provvigionifatturaagente>();
                    foreach (var Tbl in collegamenti.Where(x => x.IdProvvigione == item.Id))
                        item.ListaFtAgente.Add(GestioneDB.CopiaProprieta(Tbl, new Provvigionifatturaagente()));
                }
            }

            // A commission is kept when its absolute amount differs from the absolute sum of its
            // links, or when one of its links already points to this invoice. For example,
            // Provvigione 50 with FtAgente 50 is dropped unless it is linked to this partita. Abs
            // makes a negated NC amount of -50 count as covered by 50.
            return new ObservableCollection<ElencoProvvigioni>(elenco.Where(x => Math.Abs(x.Provvigione) != Math.Abs(x.ImportoFtAgente.ToDecimal()) || x.ListaFtAgente.Any(f => f.IdPartita == partita.Id)));
        }

        /// <summary>
        /// Inserts one link between a commission and an invoice for the given amount, and returns
        /// it as a model object.
        /// </summary>
        internal Provvigionifatturaagente AggiornaFtAgente(int idprovvigione, int idpartita, decimal importo)
        {
            Provvigionifatturaagente ftagente = new Provvigionifatturaagente();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                Libreria.Model.provvigionifatturaagente sinc = new Libreria.Model.provvigionifatturaagente();

                sinc.IdProvvigione = idprovvigione;
                sinc.IdPartita = idpartita;
                sinc.ImportoFatturaAgente = importo;
                db.provvigionifatturaagente.Add(sinc);

                GestioneDB.Salvadati(db);

                // The copy runs after Salvadati, so the returned object carries the entity's
                // values as they stand after saving.
                GestioneDB.CopiaProprieta(sinc, ftagente);
            }

            return ftagente;
        }

        /// <summary>
        /// Removes one link by its Id. First throws if the link no longer exists.
        /// </summary>
        internal void CancellaFtAgente(int idftagente)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var sinc = db.provvigionifatturaagente.First(x => x.Id == idftagente);
                db.provvigionifatturaagente.Remove(sinc);

                GestioneDB.Salvadati(db);
            }
        }

        /// <summary>
        /// Returns the collections whose Data falls within the given range, inclusive at both ends.
        /// A null bound is not applied. Each collection carries the id of the partita it reaches
        /// through its due-date row.
        /// </summary>
        internal ObservableCollection<Incassi> LeggiIncassi(DateTime? DallaDataStampa, DateTime? AllaDataStampa)
        {

            ObservableCollection<Incassi> lista = new ObservableCollection<Incassi>();
            Incassi newItem;

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var UltIncassi = db.partiteincassi.Where(Tincassi => (DallaDataStampa == null || Tincassi.Data >= DallaDataStampa) &&
                                                                  (AllaDataStampa == null || Tincassi.Data <= AllaDataStampa));

                var query = from Tincassi in UltIncassi
                            select new { Tincassi.Id, Tincassi.Data, IdPartita = Tincassi.partitescadenze.partite.Id, Tincassi.Tipo };

                foreach (var Tbl in query)
                {
                    newItem = new Incassi();
                    GestioneDB.CopiaProprieta(Tbl, newItem);
                    lista.Add(newItem);
                }

            }

            return lista;
        }

        /// <summary>
        /// Moves one customer's movements and commissions from one agent to another within a date
        /// range. It runs two separate update statements, each on its own context and connection:
        /// first the movements, then the commissions.
        /// </summary>
        internal void CambioAgente(int idagente, int idagentenuovo, int idclifor, DateTime? dalladata, DateTime? alladata)
        {
            string commandText;

            commandText = "update movimentimagazzino set IdAgente = @idagentenuovo from movimentimagazzino ";
            // Unlike LeggiProvvigioni, the dates have no "is null" guard. A null date makes the
            // comparison unknown in SQL, so no row is updated.
            commandText += "where IdAgente = @idagente and DataDocumento >= @datainizio and DataDocumento <= @datafine and idclifor = @idclifor ";


            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (var dbCommand = db.Database.GetDbConnection().CreateCommand())
                {

                    dbCommand.CommandText = commandText;

                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idagente", idagente, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idagentenuovo", idagentenuovo, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", dalladata, DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", alladata, DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));

                    db.Database.OpenConnection();

                    // ExecuteReader runs the update, and the empty using statement disposes the
                    // reader at once. No rows are read.
                    using (var reader = dbCommand.ExecuteReader());

                }
            }



            // Commissions are matched on their own IdAgente, while the date and customer come from
            // the joined movement. The first update changes only IdAgente on movements, so the
            // rows matched here are unaffected by it.
            commandText = "update provvigioni set IdAgente = @idagentenuovo from provvigioni ";
            commandText += "inner join movimentimagazzino on movimentimagazzino.Id = provvigioni.Idmovimentimagazzino ";
            commandText += "where provvigioni.IdAgente = @idagente and DataDocumento >= @datainizio and DataDocumento <= @datafine and idclifor = @idclifor";


            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (var dbCommand = db.Database.GetDbConnection().CreateCommand())
                {

                    dbCommand.CommandText = commandText;

                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idagente", idagente, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idagentenuovo", idagentenuovo, DbType.Int32));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datainizio", dalladata, DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@datafine", alladata, DbType.DateTime));
                    dbCommand.Parameters.Add(Varie.ImpostaParametro("@idclifor", idclifor, DbType.Int32));

                    db.Database.OpenConnection();

                    using (var reader = dbCommand.ExecuteReader());

                }
            }

        }

    }
}
