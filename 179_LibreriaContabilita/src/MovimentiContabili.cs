/*
 * Reads journal entries (primanota) of the current company from the database and turns them into
 * observable Primanota objects for display. The full overload of LeggiListaPN runs one batch of
 * SQL that stages entry lines in a temp table and attaches e-invoice ids. It then groups the
 * returned rows into entries with their account lines, and can deselect entries by account type
 * and id. The shorter overload loads only entry headers with ordinary command parameters, and
 * GetListaPNBollato loads entries and their lines through LINQ. Each method opens its own
 * LibreriaDBContext, and each result is sorted by registration date, then by registration number.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using System.Windows;


namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Funzione che ritorna la lista delle prime note del periodo selezionato
        /// </summary>
        public static ObservableCollection<Model.Primanota> LeggiListaPN(int EsercizioFiltro, int IdAttivita, DateTime DallaDataFiltro, DateTime AllaDataFiltro, int? IdCausaleFiltro, string TipoContoFiltro, int? IdContoFiltro, int? IdCliforFiltro, int numeroiniziale, int numerofinale)
        {
            ObservableCollection<Model.Primanota> listaprimanote = new ObservableCollection<Model.Primanota>();
            // Visibilita is recomputed for each entry that has a warehouse movement, while
            // VisibilitaAttivita is decided once just below and is the value Visibilita may take.
            Visibility Visibilita = Visibility.Visible, VisibilitaAttivita = Visibility.Visible;
            // Result of Libreria.Varie.controlloattivazionemodulo for module 3; together with the
            // user module it decides VisibilitaAttivita.
            bool SwContabilitaMagazzino = Libreria.Varie.controlloattivazionemodulo(3);

            // VisibilitaAttivita stays Visible only when the user module is 2, 3 or 13 and module
            // 3 is active. Otherwise swVisibile ends Hidden on every entry. Example: ModuloUtente
            // 3 with module 3 inactive gives Hidden.
            if (!(InfoGlobali.ModuloUtente == 2 || InfoGlobali.ModuloUtente == 3 || InfoGlobali.ModuloUtente == 13) || !SwContabilitaMagazzino)
                VisibilitaAttivita = Visibility.Hidden;


            using (LibreriaDBContext Documento = new LibreriaDBContext())
            {
                // The text is one batch of several statements: a select into the temp table
                // #appoggio, two updates on it, and a final select that the reader consumes.
                string sqlquery = String.Empty;
                sqlquery += "select primanotaconti.TipoConto, primanotaconti.IdSchedaClifor, primanotaconti.IdSchedaSchedaContabile, ";
                sqlquery += "primanotaconti.ImportoDare, primanotaconti.ImportoAvere, ";
                sqlquery += "schedecontabili.Codice as codicepdc, schedecontabili.Descrizione as descrizionepdc, ";
                sqlquery += "clifor.Codice as codiceclifor, anagrafica.RagionprineVane, anagrafica.Id as idanagrafica, ";
                sqlquery += "primanota.Id as idpn, primanota.DataRegistrazione, primanota.NumeroRegistrazione, primanota.DataDocumento, primanota.NumeroDocumento, primanota.ProtocolloIva, ";
                sqlquery += "primanota.ProtocolloIvaBis, primanota.DescrizioneRegistrazione, primanota.IdAzienda, primanota.IdAttivita, ";
                sqlquery += "movimentimagazzino.Id as IdTmovmag, ";
                // Idfe and IdfeCassa are created as empty columns of #appoggio so the two update
                // statements below have columns to write into.
                sqlquery += "Idfe = null, IdfeCassa = null, ";
                sqlquery += "causalicontabili.Descrizione as DescrizioneCausale ";
                sqlquery += "into #appoggio ";
                sqlquery += "from primanotaconti ";
                sqlquery += "inner join primanota on primanota.id = primanotaconti.IdPrimanota ";
                sqlquery += "left outer join clifor on clifor.id = primanotaconti.IdSchedaClifor ";
                sqlquery += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
                sqlquery += "left outer join schedecontabili on schedecontabili.id = primanotaconti.IdSchedaSchedaContabile ";
                // This is a left join, so an entry with several warehouse movements repeats each
                // of bridator lines once per movement. The loop then adds those duplicate lines to
                // ListaConti.
                sqlquery += "LEFT OUTER JOIN movimentimagazzino ON movimentimagazzino.idprimanota = primanota.Id ";
                // Inner join: an entry whose IdCausaleContabile has no row in causalicontabili is
                // not returned at all.
                sqlquery += "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                sqlquery += "where primanota.IdAzienda = @idazienda and ";
                // With IdAttivita 0 the activity condition is left out, so entries of every
                // activity of the company are read.
                if (IdAttivita != 0)
                    sqlquery += "primanota.IdAttivita = @idattivita and ";
                sqlquery += "primanota.Esercizio = @esercizio and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                // Both number bounds are inclusive, like the date bounds. Example: numeroiniziale
                // 1 and numerofinale 10 let registration numbers 1 to 10 through.
                sqlquery += "primanota.NumeroRegistrazione >= @numeroiniziale and primanota.NumeroRegistrazione <= @numerofinale";

                // The causal condition is appended only when a causal id is given.
                if (IdCausaleFiltro != null)
                    sqlquery += " and primanota.IdCausaleContabile = @idcausale ";

                sqlquery += " order by primanota.Id; ";

                // Links each staged row to the tabellafe row whose IdPrimanota is the entry id.
                // Rows with no match keep Idfe null.
                sqlquery += "update #appoggio set Idfe = (select Id from tabellafe where tabellafe.IdPrimanota = #appoggio.idpn); ";
                // Second link, looked up only for customer lines (TipoConto 'C'): a tabellafe row
                // with Provenienza 'H' and the same anagrafica, document date and document number.
                // The value goes to IdfeCassa, which the loop later prefers over Idfe.
                sqlquery += "update #appoggio set IdfeCassa = (select Id from tabellafe where tabellafe.Provenienza = 'H' and tabellafe.idanagrafica = #appoggio.idanagrafica and ";
                sqlquery += "   tabellafe.DataDocumento = #appoggio.DataDocumento and tabellafe.NumeroDocumento = #appoggio.NumeroDocumento and  ";
                sqlquery += "   #appoggio.TipoConto = 'C' and ((#appoggio.ImportoDare != null and tabellafe.TipoDocumento != 'NC') or (#appoggio.ImportoAvere != null and tabellafe.TipoDocumento = 'NC'))); ";
                // The reader's first result set is this select, because the select-into and update
                // statements return no rows.
                sqlquery += "select * from #appoggio; ";

                using (DbCommand cmd = Documento.Database.GetDbConnection().CreateCommand())
                {
                    // Every parameter is always passed, even those the SQL text leaves out. When
                    // IdCausaleFiltro is null, idcausale carries a null value and is unused,
                    // because bridator clause was not appended.
                    var param = new[]
                    {
                        new System.Data.SqlClient.SqlParameter("idazienda",InfoGlobali.IdAziendaCorrente),
                        (IdAttivita != 0) ? new System.Data.SqlClient.SqlParameter("idattivita",IdAttivita) : new System.Data.SqlClient.SqlParameter("idattivita",DBNull.Value),
                        new System.Data.SqlClient.SqlParameter("esercizio",EsercizioFiltro),
                        new System.Data.SqlClient.SqlParameter("numeroiniziale",numeroiniziale),
                        new System.Data.SqlClient.SqlParameter("numerofinale",numerofinale),
                        new System.Data.SqlClient.SqlParameter("idcausale",IdCausaleFiltro),
                        new System.Data.SqlClient.SqlParameter("datainizio",DallaDataFiltro),
                        new System.Data.SqlClient.SqlParameter("datafine",AllaDataFiltro)
                    };
                    SqlCommandConvert sqlCommandConvert = new SqlCommandConvert();
                    // The command text is built from the SQL and bridator parameters by
                    // SqlCommandConvert, and cmd.Parameters is not used. Whatever that conversion
                    // writes is what runs on the server.
                    cmd.CommandText = sqlCommandConvert.CreateExecutableSqlStatement(sqlquery, System.Data.CommandType.Text, param);

                    // The command was created on the context's connection, so that connection is
                    // opened through the context before ExecuteReader.
                    Documento.Database.OpenConnection();
                    // Ten minutes before the whole batch times out.
                    cmd.CommandTimeout = 600;
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        // idpn holds the entry id of the previous row. Rows are grouped by
                        // comparing each idpn with it, so the loop expects all rows of one entry
                        // to arrive next to each other.
                        int idpn = 0;
                        // pn is always the entry that the current row's line is added to. This
                        // first instance is replaced on the first row, because idpn 0 never equals
                        // a read id.
                        Model.Primanota pn = new Model.Primanota();
                        while (dr.Read())
                        {
                            int idpnletta = (int)dr["idpn"];
                            // Header fields are read only from the first row of each entry. Later
                            // rows of the same entry only add an account line further down.
                            if (idpnletta != idpn)
                            {
                                pn = new Model.Primanota
                                {
                                    ListaConti = new ObservableCollection<Primanotaconti>(),
                                    ListaIva = new ObservableCollection<Primanotaiva>()
                                };
                                pn.Id = idpnletta;
                                idpn = idpnletta;
                                // These are direct unboxing casts, so the column types must match
                                // exactly (Int16 for IdAzienda, Int32 for IdAttivita); otherwise
                                // an InvalidCastException is thrown.
                                pn.IdAzienda = (short)dr["IdAzienda"];
                                pn.IdAttivita = (int)dr["IdAttivita"];
                                // Esercizio is taken from the filter instead of the row; the query
                                // keeps only that fiscal year, so the value matches.
                                pn.Esercizio = EsercizioFiltro;
                                pn.DataRegistrazione = (DateTime)dr["DataRegistrazione"];
                                pn.NumeroRegistrazione = (int)dr["NumeroRegistrazione"];
                                if (dr["DescrizioneRegistrazione"] != System.DBNull.Value)
                                    pn.DescrizioneRegistrazione = (string)dr["DescrizioneRegistrazione"];
                                if (dr["DataDocumento"] != System.DBNull.Value)
                                    pn.DataDocumento = (DateTime?)dr["DataDocumento"];
                                if (dr["NumeroDocumento"] != System.DBNull.Value)
                                    pn.NumeroDocumento = (string)dr["NumeroDocumento"];
                                if (dr["ProtocolloIva"] != System.DBNull.Value)
                                    pn.ProtocolloIva = (int?)dr["ProtocolloIva"];
                                if (dr["ProtocolloIvaBis"] != System.DBNull.Value)
                                    pn.ProtocolloIvaBis = (int?)dr["ProtocolloIvaBis"];
                                if (dr["DescrizioneCausale"] != System.DBNull.Value)
                                    pn.DescrizioneCausale = (string)dr["DescrizioneCausale"];

                                // Hidden unless the entry has a warehouse movement id. With one,
                                // swVisibile takes VisibilitaAttivita, and a zero id still forces
                                // Hidden.
                                pn.swVisibile = Visibility.Hidden;
                                if (dr["IdTmovmag"] != DBNull.Value)
                                {
                                    pn.IdMovimentimagazzino = (int?)dr["IdTmovmag"];
                                    Visibilita = VisibilitaAttivita;
                                    // IsNullOrZero treats an id of 0 like a missing one.
                                    if (pn.IdMovimentimagazzino.IsNullOrZero())
                                        Visibilita = Visibility.Hidden;

                                    pn.swVisibile = Visibilita;
                                }

                                // Stays Hidden unless a non-zero e-invoice id is found in Idfe or
                                // in IdfeCassa.
                                pn.swVisibileXml = Visibility.Hidden;
                                if (dr["Idfe"] != DBNull.Value)
                                {
                                    pn.IdFe = (int?)dr["Idfe"];
                                    if (!pn.IdFe.IsNullOrZero())
                                        pn.swVisibileXml = Visibility.Visible;
                                }

                                //se ho prenotazione cassa visualizzo come fattura
                                if (dr["IdfeCassa"] != DBNull.Value)
                                {
                                    // When IdfeCassa is present it replaces the Idfe value read
                                    // just above, so the cash-booking link wins when both exist.
                                    pn.IdFe = (int?)dr["IdfeCassa"];
                                    if (!pn.IdFe.IsNullOrZero())
                                        pn.swVisibileXml = Visibility.Visible;
                                }

                                // Every entry starts selected. The account post-filter below can
                                // only clear this flag.
                                pn.swSelezione = true;

                                listaprimanote.Add(pn);
                            }

                            // Each result row yields one line for the entry currently held in pn.
                            Primanotaconti cont = new Primanotaconti();
                            cont.TipoConto = (string)dr["TipoConto"];
                            cont.DescrizioneTipo = DescrizioneTipoConto(cont.TipoConto);
                            if (dr["ImportoDare"] != System.DBNull.Value)
                                cont.ImportoDare = (decimal?)dr["ImportoDare"];
                            if (dr["ImportoAvere"] != System.DBNull.Value)
                                cont.ImportoAvere = (decimal?)dr["ImportoAvere"];

                            // When both ids are present, the clifor id is assigned second and
                            // overwrites the chart-of-accounts id in IdScheda.
                            if (dr["IdSchedaSchedaContabile"] != System.DBNull.Value)
                                cont.IdScheda = (int)dr["IdSchedaSchedaContabile"];
                            if (dr["IdSchedaClifor"] != System.DBNull.Value)
                                cont.IdScheda = (int)dr["IdSchedaClifor"];

                            if (dr["descrizionepdc"] != System.DBNull.Value)
                                cont.DescrizioneSchedaContabile = (string)dr["descrizionepdc"];
                            if (dr["RagionprineVane"] != System.DBNull.Value)
                                cont.DescrizioneClifor = (string)dr["RagionprineVane"];

                            // codicepdc and codiceclifor are unboxed as int, so those code columns
                            // must be integer typed.
                            if (dr["codicepdc"] != System.DBNull.Value)
                                cont.ContoScheda = (int)dr["codicepdc"];
                            if (dr["codiceclifor"] != System.DBNull.Value)
                                cont.ContoClifor = (int)dr["codiceclifor"];

                            pn.ListaConti.Add(cont);
                        }
                        dr.Close();
                    }
                }

                // Post-filter in memory. An entry is kept when at least one of bridator lines matches
                // the account type, and, if a specific id is given, also matches that id. Example:
                // type "C" with client 15 keeps an entry only if one of bridator 'C' lines has IdScheda
                // 15.
                if (!String.IsNullOrEmpty(TipoContoFiltro) || !IdCliforFiltro.IsNullOrZero() || !IdContoFiltro.IsNullOrZero())
                {
                    // Entries are only flagged here and not removed, because removing items from a
                    // collection during its foreach would throw. The LINQ query at the end drops
                    // the flagged entries.
                    foreach (Model.Primanota pn in listaprimanote)
                    {
                        bool swselezione = false;
                        // Any TipoContoFiltro other than C, F, S or G, including null or empty,
                        // reaches default. That skips the entry and leaves it selected, even when
                        // an id filter was given.
                        switch (TipoContoFiltro)
                        {
                            case "C":
                            case "F":
                            case "S":
                                foreach (Primanotaconti conto in pn.ListaConti)
                                {
                                    if (conto.TipoConto == TipoContoFiltro)
                                    {
                                        // For C, F and S the line id is compared with
                                        // IdCliforFiltro, and a null or zero IdCliforFiltro
                                        // accepts any line of the requested type.
                                        if (IdCliforFiltro.IsNullOrZero())
                                            swselezione = true;

                                        if (conto.IdScheda == IdCliforFiltro)
                                            swselezione = true;
                                    }
                                }
                                break;
                            case "G":
                                foreach (Primanotaconti conto in pn.ListaConti)
                                {
                                    if (conto.TipoConto == TipoContoFiltro)
                                    {
                                        // For G, IdContoFiltro is used and IdCliforFiltro is
                                        // ignored. Example: type G with conto 40 keeps an entry
                                        // only if one of its G lines has IdScheda 40.
                                        if (IdContoFiltro.IsNullOrZero())
                                            swselezione = true;

                                        if (conto.IdScheda == IdContoFiltro)
                                            swselezione = true;
                                    }
                                }
                                break;
                            default:
                                continue;
                        }

                        if (!swselezione)
                            pn.swSelezione = false;
                    }

                }
            }

            // Keeps only entries still selected and reorders them by registration date, then
            // number. The result therefore no longer follows the Id order of the query.
            ObservableCollection<Model.Primanota> listaprimanoteselezionate = new ObservableCollection<Primanota>((from o in listaprimanote where o.swSelezione == true orderby o.DataRegistrazione, o.NumeroRegistrazione select o));
            return listaprimanoteselezionate;
        }



        /// <summary>
        /// Header-only variant with the same company, activity, year, date, number and causal
        /// conditions. It reads no lines and no warehouse or e-invoice data and has no account
        /// filter, so ListaConti and ListaIva are returned empty.
        /// </summary>
        public static ObservableCollection<Model.Primanota> LeggiListaPN(int EsercizioFiltro, int IdAttivita, DateTime DallaDataFiltro, DateTime AllaDataFiltro, int? IdCausaleFiltro, int numeroiniziale, int numerofinale)
        {
            ObservableCollection<Model.Primanota> listaprimanote = new ObservableCollection<Model.Primanota>();

            using (LibreriaDBContext Documento = new LibreriaDBContext())
            {
                // The optional conditions here are appended under the same tests as the parameters
                // added below, so every placeholder in the text has a matching parameter.
                string sqlquery = string.Format(@"select primanota.Id as idpn, primanota.DataRegistrazione, primanota.NumeroRegistrazione, primanota.DataDocumento, primanota.NumeroDocumento, primanota.ProtocolloIva, ");
                sqlquery += "primanota.ProtocolloIvaBis, primanota.DescrizioneRegistrazione, primanota.IdAzienda, primanota.IdAttivita, ";
                sqlquery += "causalicontabili.Descrizione as DescrizioneCausale ";
                sqlquery += "from primanota ";
                sqlquery += "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                sqlquery += "where primanota.IdAzienda = @idazienda and ";
                if (IdAttivita != 0)
                    sqlquery += "primanota.IdAttivita = @idattivita and ";
                sqlquery += "primanota.Esercizio = @esercizio and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                sqlquery += "primanota.NumeroRegistrazione >= @numeroiniziale and primanota.NumeroRegistrazione <= @numerofinale";

                if (IdCausaleFiltro != null)
                    sqlquery += " and primanota.IdCausaleContabile = @idcausale ";

                sqlquery += " order by primanota.Id ";

                using (DbCommand cmd = Documento.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sqlquery;

                    // Unlike the other overload, parameters go through cmd.Parameters, and the
                    // optional ones are added only when their condition is in the text.
                    cmd.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idazienda", (object)InfoGlobali.IdAziendaCorrente ?? DBNull.Value));
                    if (IdAttivita != 0)
                        cmd.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idattivita", IdAttivita));
                    cmd.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@esercizio", EsercizioFiltro));
                    cmd.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@numeroiniziale", numeroiniziale));
                    cmd.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@numerofinale", numerofinale));
                    if (IdCausaleFiltro != null)
                        cmd.Parameters.Add(new Microsoft.Data.SqlClient.SqlParameter("@idcausale", IdCausaleFiltro.Value));

                    // Both date parameters set DbType DateTime explicitly, so they are sent as SQL
                    // datetime values.
                    var sParam = new Microsoft.Data.SqlClient.SqlParameter()
                    {
                        ParameterName = "@datainizio",
                        Value = DallaDataFiltro,
                        DbType = System.Data.DbType.DateTime,
                        Direction = System.Data.ParameterDirection.Input
                    };
                    cmd.Parameters.Add(sParam);

                    var s1Param = new Microsoft.Data.SqlClient.SqlParameter()
                    {
                        ParameterName = "@datafine",
                        Value = AllaDataFiltro,
                        DbType = System.Data.DbType.DateTime,
                        Direction = System.Data.ParameterDirection.Input
                    };
                    cmd.Parameters.Add(s1Param);

                    Documento.Database.OpenConnection();
                    using (System.Data.Common.DbDataReader dr = cmd.ExecuteReader())
                    {
                        Model.Primanota pn = new Model.Primanota();
                        while (dr.Read())
                        {
                            // One row is one entry here, so a new Primanota is made for every row
                            // with no grouping step.
                            pn = new Model.Primanota
                            {
                                ListaConti = new ObservableCollection<Primanotaconti>(),
                                ListaIva = new ObservableCollection<Primanotaiva>()
                            };
                            pn.Id = (int)dr["idpn"];
                            pn.IdAzienda = (short)dr["IdAzienda"];
                            pn.IdAttivita = (int)dr["IdAttivita"];
                            pn.Esercizio = EsercizioFiltro;
                            pn.DataRegistrazione = (DateTime)dr["DataRegistrazione"];
                            pn.NumeroRegistrazione = (int)dr["NumeroRegistrazione"];
                            if (dr["DescrizioneRegistrazione"] != System.DBNull.Value)
                                pn.DescrizioneRegistrazione = (string)dr["DescrizioneRegistrazione"];
                            if (dr["DataDocumento"] != System.DBNull.Value)
                                pn.DataDocumento = (DateTime?)dr["DataDocumento"];
                            if (dr["NumeroDocumento"] != System.DBNull.Value)
                                pn.NumeroDocumento = (string)dr["NumeroDocumento"];
                            if (dr["ProtocolloIva"] != System.DBNull.Value)
                                pn.ProtocolloIva = (int?)dr["ProtocolloIva"];
                            if (dr["ProtocolloIvaBis"] != System.DBNull.Value)
                                pn.ProtocolloIvaBis = (int?)dr["ProtocolloIvaBis"];
                            if (dr["DescrizioneCausale"] != System.DBNull.Value)
                                pn.DescrizioneCausale = (string)dr["DescrizioneCausale"];

                            // No warehouse or e-invoice columns are read in this query, so both
                            // indicators are fixed at Hidden.
                            pn.swVisibile = Visibility.Hidden;
                            pn.swVisibileXml = Visibility.Hidden;

                            // swSelezione is always true in this method, so the query at the end
                            // only sorts.
                            pn.swSelezione = true;
                            listaprimanote.Add(pn);

                        }
                        dr.Close();
                    }
                }
            }

            ObservableCollection<Model.Primanota> listaprimanoteselezionate = new ObservableCollection<Primanota>((from o in listaprimanote where o.swSelezione == true orderby o.DataRegistrazione, o.NumeroRegistrazione select o));
            return listaprimanoteselezionate;
        }

        /// <summary>
        /// Returns the entries in the date range with all their lines. An entry is marked as
        /// printed in the official ledger when any of bridator lines has a non-zero
        /// NumeroGiornaleBollato. Unlike the other reads, this one does not filter by fiscal year
        /// or activity.
        /// </summary>
        public static ObservableCollection<Model.Primanota> GetListaPNBollato(DateTime DallaDataFiltro, DateTime AllaDataFiltro, int numeroiniziale, int numerofinale)
        {
            Model.Primanota pn = new Model.Primanota();
            bool SwSelezione = true;

            ObservableCollection<Model.Primanota> listaprimanote = new ObservableCollection<Model.Primanota>();
            // This method reads through the context's entity sets with LINQ instead of building
            // raw SQL text.
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // 240-second timeout for the commands this context runs, which covers the
                // per-entry line queries as well.
                BRIRAFEN.Database.SetCommandTimeout(240);

                // The number range is not part of this query. Every entry in the date range is
                // loaded with bridator lines, one subquery per entry. The number range is applied
                // afterwards in the loop.
                var ListaGenerale = (from Tpn in BRIRAFEN.primanota
                                     where Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente &&
                                           Tpn.DataRegistrazione >= DallaDataFiltro &&
                                           Tpn.DataRegistrazione <= AllaDataFiltro
                                     select new
                                     {
                                         pn = Tpn,
                                         conti = BRIRAFEN.primanotaconti.Where(Tconti => Tconti.IdPrimaNota == Tpn.Id).ToList()
                                     }).ToList();


                // Example: numeroiniziale 5 and numerofinale 9 keep entries numbered 5 to 9.
                // Entries outside that range were loaded but are skipped here.
                foreach (var ListaPnConContabile in ListaGenerale)
                {
                    SwSelezione = true;
                    if (ListaPnConContabile.pn.NumeroRegistrazione < numeroiniziale || ListaPnConContabile.pn.NumeroRegistrazione > numerofinale)
                        SwSelezione = false;

                    if (SwSelezione)
                    {
                        // A new Model.Primanota is created for each kept entry and filled from the
                        // loaded entity by GestioneDB.CopiaProprieta, so the returned object is
                        // not the entity instance itself.
                        pn = new Model.Primanota();
                        GestioneDB.CopiaProprieta(ListaPnConContabile.pn, pn);

                        //controllo lista conti
                        pn.ListaConti = new ObservableCollection<Primanotaconti>();
                        foreach (var ListaconteniBollati in ListaPnConContabile.conti)
                        {
                            Model.Primanotaconti contobollato = new Primanotaconti();

                            GestioneDB.CopiaProprieta(ListaconteniBollati, contobollato);
                            // DescrizioneTipo is set from TipoConto after the copy, in the same
                            // way as in LeggiListaPN.
                            contobollato.DescrizioneTipo = DescrizioneTipoConto(contobollato.TipoConto);

                            // Once set to true, swGiornaleBollato stays true for the remaining
                            // lines of the entry.
                            if (!contobollato.NumeroGiornaleBollato.IsNullOrZero())
                                pn.swGiornaleBollato = true;

                            pn.ListaConti.Add(contobollato);
                        }

                        //devo inizializzare per forza anche le ListaIVa per la gridcontol per altrimenti lancia l'eccezione
                        pn.ListaIva = new ObservableCollection<Primanotaiva>();

                        listaprimanote.Add(pn);
                    }
                }
            }

            // There is no swSelezione filter here: every kept entry is returned, ordered by
            // registration date, then number.
            ObservableCollection<Model.Primanota> RitornaPN = new ObservableCollection<Primanota>((from o in listaprimanote orderby o.DataRegistrazione, o.NumeroRegistrazione select o));
            return RitornaPN;
        }
    }
}
