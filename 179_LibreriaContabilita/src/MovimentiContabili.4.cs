/*
 * Loads accounting journal entries for the current company and one financial year from SQL Server,
 * with their account lines and VAT lines, and returns them sorted for a grid. One SQL batch
 * returns three result sets: the entry headers, the account lines and the VAT lines. Each set is
 * read in that order and mapped by hand onto Primanota, Primanotaconti and Primanotaiva objects.
 * Headers are read first and kept in a list. Each child line is attached to its header by
 * IdPrimaNota, so child lines of headers that were not kept are dropped. Finally an optional
 * account-type and account filter clears swSelezione, and only the still-selected entries are
 * returned, ordered by date and number.
 */
using Libreria;
using Libreria.DataContext;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;
using Microsoft.Win32;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Diagnostics.Eventing.Reader;
using System.Diagnostics.Metrics;
using System.Linq;
using System.Linq.Expressions;
using System.Net.NetworkInformation;
using System.Reflection.Metadata.Ecma335;
using System.Reflection.PortableExecutable;
using System.Runtime.Intrinsics.Arm;
using System.Runtime.Intrinsics.X86;
using System.Windows;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Builds and filters the list. Leaving IdAttivita at 0 includes every activity. The
        /// numbers numeroiniziale and numerofinale, and both dates, are inclusive bounds. An empty
        /// TipoContoFiltro with null or zero ids skips the account filter. Selected entries in
        /// listacausalicombo restrict the result to those causali; if none is selected, every
        /// causale passes.
        /// </summary>
        public static ObservableCollection<Primanota> GetListaSPN(Int32 EsercizioFiltro, Int32 IdAttivita, DateTime DallaDataFiltro, DateTime AllaDataFiltro, ObservableCausaliiList listacausalicombo, string TipoContoFiltro, Int32? IdContoFiltro, Int32? IdCliforFiltro, Int32 numeroiniziale, Int32 numerofinale)
        {
            Primanota pn = new Primanota();
            ObservableCollection<Primanota> datiGriglia = new ObservableCollection<Primanota>();
            Visibility swVisibile = Visibility.Visible;
            // Starting value for the warehouse-import icon. It stays Visible only when the user's
            // module is Professionista, AinC or TurismoAinC and the module-activation check also
            // succeeds; in every other case it is Hidden.
            Visibility VisibilitaImportDocumenti = Visibility.Visible;


            bool swainc = Libreria.Varie.controlloattivazionemodulo(3);
            if (!(InfoGlobali.ModuloUtente == (Int32)ModuliUtente.Professionista || InfoGlobali.ModuloUtente == (Int32)ModuliUtente.AinC || InfoGlobali.ModuloUtente == (Int32)ModuliUtente.TurismoAinC) || !swainc)
                VisibilitaImportDocumenti = Visibility.Hidden;

            // The context supplies the database connection; disposing it at the end of the block
            // also releases the connection opened below.
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                //sPN
                string query;
                // First result set: entry headers joined to their causale and accounting model for
                // VAT-related flags. Because the join to warehouse movements is a LEFT OUTER JOIN,
                // an entry linked to several movements comes back once per movement.
                query = "select primanota.*, ";
                query = query + "causalicontabili.Codice, causalicontabili.Descrizione as DescrizioneCausale, causalicontabili.SezionaleIVA, causalicontabili.swReverseCharge, ";
                query = query + "causalicontabili.swIvaDifferita, causalicontabili.CompetenzaIVA, causalicontabili.swAcquistiVentilazione, ";
                query = query + "modellicontabili.RegistroIVA, modellicontabili.AggiornamentoIva, ";
                query = query + "movimentimagazzino.Id as IdTmovmag, movimentimagazzino.IdClifor as IdCliforTmovag ";
                query = query + "from primanota ";
                query = query + "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                query = query + "inner join modellicontabili on modellicontabili.id = causalicontabili.IdModellicontabili ";
                query = query + "LEFT OUTER JOIN movimentimagazzino ON movimentimagazzino.idprimanota = primanota.Id ";
                // Every query is restricted to the company held in InfoGlobali.IdAziendaCorrente,
                // so entries of other companies never reach the mapping code.
                query = query + "where primanota.IdAzienda = " + InfoGlobali.IdAziendaCorrente.ToString() + " and ";
                if (IdAttivita != 0)
                    query = query + "primanota.IdAttivita = " + IdAttivita.ToString() + " and ";
                // Dates go through the @datainizio/@datafine parameters, while year and number
                // bounds are written as literals; for example numeroiniziale 1 and numerofinale 50
                // keep registrations numbered 1 through 50.
                query = query + "primanota.Esercizio = " + EsercizioFiltro.ToString() +
                    " and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                query = query + "primanota.Esercizio = " + EsercizioFiltro.ToString() + " and ";
                query = query + "primanota.NumeroRegistrazione >= " + numeroiniziale.ToString() +
                    " and primanota.NumeroRegistrazione <= " + numerofinale.ToString();

                //primanotaConti
                query = query + "select primanotaconti.*, ";
                // Second result set: account lines with the same filters as the headers, so their
                // parent headers are in the first set unless the causale check drops them later.
                query = query + "anagrafica.RagionprineVane as DescrizioneClifor,clifor.Codice as ContoClifor, ";
                query = query + "schedecontabili.Descrizione as DescrizioneSchedaContabile,schedecontabili.Codice as ContoScheda ";
                query = query + "from primanotaconti ";
                query = query + "inner join primanota on primanota.id = primanotaconti.IdPrimaNota ";
                // An account line of type 'G' takes its description and code from schedecontabili;
                // any other type takes them from clifor and anagrafica. So for each row only one
                // of the two description/code pairs is filled.
                query = query + "LEFT OUTER join schedecontabili on schedecontabili.id = primanotaconti.IdScheda and primanotaconti.TipoConto = 'G'";
                query = query + "LEFT OUTER join clifor on clifor.id = primanotaconti.IdScheda and primanotaconti.TipoConto <> 'G'";
                query = query + "LEFT OUTER join anagrafica on anagrafica.id = clifor.IdAnagrafica ";
                // Lines with IdScheda 0 have no account and are excluded here only, not from the
                // header or VAT queries.
                query = query + "where primanota.IdAzienda = " + InfoGlobali.IdAziendaCorrente.ToString() + " and IdScheda !=0 and ";
                if (IdAttivita != 0)
                    query = query + "primanota.IdAttivita = " + IdAttivita.ToString() + " and ";
                query = query + "primanota.Esercizio = " + EsercizioFiltro.ToString() +
                    " and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                query = query + "primanota.NumeroRegistrazione >= " + numeroiniziale.ToString() +
                    " and primanota.NumeroRegistrazione <= " + numerofinale.ToString();
                //primanotaIva
                query = query + "select primanotaiva.*,codiciiva.Descrizione as DescrizioneCodiceIva,codiciiva.Aliquota as Aliquota from primanotaiva ";
                query = query + "inner join primanota on primanota.id = primanotaiva.IdPrimaNota ";
                // codiciiva is matched on its Codice column rather than on an id, and the left
                // join leaves description and rate null when the code is unknown.
                query = query + "LEFT OUTER join codiciiva on codiciiva.Codice = primanotaiva.CodiceIva ";
                query = query + "where primanota.IdAzienda = " + InfoGlobali.IdAziendaCorrente.ToString() + " and ";
                if (IdAttivita != 0)
                    query = query + "primanota.IdAttivita = " + IdAttivita.ToString() + " and ";
                query = query + "primanota.Esercizio = " + EsercizioFiltro.ToString() +
                    " and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                query = query + "primanota.NumeroRegistrazione >= " + numeroiniziale.ToString() +
                    " and primanota.NumeroRegistrazione <= " + numerofinale.ToString();



                // The command is created on the EF context's own connection so that the raw
                // multi-result batch can be read with a DbDataReader.
                using (DbCommand cmd = context.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = query;
                    // Both dates are sent as typed DateTime parameters. The bounds are inclusive,
                    // so a row on AllaDataFiltro matches only if its time part does not exceed the
                    // parameter's.
                    var paramDal = new SqlParameter();
                    paramDal.ParameterName = "@datainizio";
                    paramDal.Value = DallaDataFiltro;
                    paramDal.DbType = System.Data.DbType.DateTime;
                    paramDal.Direction = System.Data.ParameterDirection.Input;
                    cmd.Parameters.Add(paramDal);
                    var paramAl = new SqlParameter();
                    paramAl.ParameterName = "@datafine";
                    paramAl.Value = AllaDataFiltro;
                    paramAl.DbType = System.Data.DbType.DateTime;
                    paramAl.Direction = System.Data.ParameterDirection.Input;
                    cmd.Parameters.Add(paramAl);

                    // The connection must be opened explicitly before ExecuteReader; EF only opens
                    // it automatically for its own queries.
                    context.Database.OpenConnection();
                    using (var dr = cmd.ExecuteReader())
                    {
                        // Reads the header result set. It must be consumed fully before
                        // NextResult, and the child sets below depend on datiGriglia being
                        // complete.
                        while (dr.Read())
                        {
                            //crea primanota
                            Primanota primanota = new Primanota();
                            // Child collections are created up front so that lines can be added
                            // later and headers without lines still expose empty lists.
                            primanota.ListaConti = new ObservableCollection<Primanotaconti>();
                            primanota.ListaIva = new ObservableCollection<Primanotaiva>();
                            // These columns are cast without a DBNull check, so a null there, or a
                            // column type other than the cast one (IdAzienda as Int16), raises
                            // InvalidCastException.
                            primanota.Id = (Int32)dr["Id"];
                            primanota.IdAzienda = (Int16)dr["IdAzienda"];
                            primanota.IdAttivita = (Int32)dr["IdAttivita"];
                            primanota.Esercizio = (Int32)dr["Esercizio"];
                            primanota.DataRegistrazione = (DateTime)dr["DataRegistrazione"];
                            primanota.NumeroRegistrazione = (Int32)dr["NumeroRegistrazione"];
                            primanota.IdCausaleContabile = (Int32)dr["IdCausaleContabile"];
                            if (!(dr["DescrizioneRegistrazione"] == DBNull.Value))
                                primanota.DescrizioneRegistrazione = (string)dr["DescrizioneRegistrazione"];
                            if (!(dr["DataDocumento"] == DBNull.Value))
                                primanota.DataDocumento = (DateTime)dr["DataDocumento"];
                            if (!(dr["DataRicezioneDocumento"] == DBNull.Value))
                                primanota.DataRicezioneDocumento = (DateTime)dr["DataRicezioneDocumento"];
                            if (!(dr["DataRegistroIva"] == DBNull.Value))
                                primanota.DataRegistroIva = (DateTime)dr["DataRegistroIva"];
                            if (!(dr["NumeroDocumento"] == DBNull.Value))
                                primanota.NumeroDocumento = (string)dr["NumeroDocumento"];
                            if (!(dr["ProtocolloIva"] == DBNull.Value))
                                primanota.ProtocolloIva = (int)dr["ProtocolloIva"];
                            if (!(dr["ProtocolloIvaBis"] == DBNull.Value))
                                primanota.ProtocolloIvaBis = (int)dr["ProtocolloIvaBis"];
                            if (!(dr["ProtocolloCEEIva"] == DBNull.Value))
                                primanota.ProtocolloCEEIva = (int)dr["ProtocolloCEEIva"];
                            if (!(dr["ProtocolloCEEIvaBis"] == DBNull.Value))
                                primanota.ProtocolloCEEIvaBis = (int)dr["ProtocolloCEEIvaBis"];
                            if (!(dr["DataCompetenza"] == DBNull.Value))
                                primanota.DataCompetenza = (DateTime)dr["DataCompetenza"];
                            if (!(dr["TotaleRegistrazione"] == DBNull.Value))
                                primanota.TotaleRegistrazione = (decimal)dr["TotaleRegistrazione"];
                            if (!(dr["IdCentrocosto"] == DBNull.Value))
                                primanota.IdCentrocosto = (int)dr["IdCentrocosto"];
                            if (!(dr["IdAppaltoCommessa"] == DBNull.Value))
                                primanota.IdAppaltoCommessa = (int)dr["IdAppaltoCommessa"];
                            if (!(dr["IdCantiere"] == DBNull.Value))
                                primanota.IdCantiere = (int)dr["IdCantiere"];
                            if (!(dr["CodicePagamento"] == DBNull.Value))
                                primanota.CodicePagamento = (string)dr["CodicePagamento"];
                            if (!(dr["TipoContropartita"] == DBNull.Value))
                                primanota.TipoContropartita = (string)dr["TipoContropartita"];
                            if (!(dr["Contropartita"] == DBNull.Value))
                                primanota.Contropartita = (int)dr["Contropartita"];
                            if (!(dr["IdPrimaNotaIvaperCassa"] == DBNull.Value))
                                primanota.IdPrimaNotaIvaperCassa = (int)dr["IdPrimaNotaIvaperCassa"];
                            if (!(dr["TipoBlackList"] == DBNull.Value))
                                primanota.TipoBlackList = (string)dr["TipoBlackList"];
                            if (!(dr["swSpesometro"] == DBNull.Value))
                                primanota.swSpesometro = (bool)dr["swSpesometro"];
                            if (!(dr["swProtocolloBloccato"] == DBNull.Value))
                                primanota.swProtocolloBloccato = (bool)dr["swProtocolloBloccato"];
                            if (!(dr["swAperturaChiusura"] == DBNull.Value))
                                primanota.swAperturaChiusura = (string)dr["swAperturaChiusura"];
                            if (!(dr["NoleggioLeasing"] == DBNull.Value))
                                primanota.NoleggioLeasing = (string)dr["NoleggioLeasing"];
                            if (!(dr["swAutoFattura"] == DBNull.Value))
                                primanota.swAutoFattura = (bool)dr["swAutoFattura"];
                            if (!(dr["swSanMarino"] == DBNull.Value))
                                primanota.swSanMarino = (bool)dr["swSanMarino"];
                            if (!(dr["swOperazioniTurismo"] == DBNull.Value))
                                primanota.swOperazioniTurismo = (bool)dr["swOperazioniTurismo"];
                            if (!(dr["DataIncassoPagamento"] == DBNull.Value))
                                primanota.DataIncassoPagamento = (DateTime)dr["DataIncassoPagamento"];
                            if (!(dr["ProtocolloIncassiPagamenti"] == DBNull.Value))
                                primanota.ProtocolloIncassiPagamenti = (int)dr["ProtocolloIncassiPagamenti"];
                            if (!(dr["RegistroIva"] == DBNull.Value))
                                primanota.RegistroIva = (string)dr["RegistroIva"];
                            if (!(dr["DescrizioneCausale"] == DBNull.Value))
                                primanota.DescrizioneCausale = (string)dr["DescrizioneCausale"];
                            if (!(dr["swReverseCharge"] == DBNull.Value))
                                primanota.swReverseCharge = (bool)dr["swReverseCharge"];
                            if (!(dr["AggiornamentoIva"] == DBNull.Value))
                                primanota.AggiornamentoIva = (string)dr["AggiornamentoIva"];
                            if (!(dr["swIvaDifferita"] == DBNull.Value))
                                primanota.swIvaDifferita = (bool)dr["swIvaDifferita"];
                            if (!(dr["CompetenzaIVA"] == DBNull.Value))
                                primanota.CompetenzaIVA = (string)dr["CompetenzaIVA"];
                            if (!(dr["swAcquistiVentilazione"] == DBNull.Value))
                                primanota.swAcquistiVentilazione = (bool)dr["swAcquistiVentilazione"];
                            if (!(dr["SezionaleIVA"] == DBNull.Value))
                                primanota.SezionaleIVA = (int)dr["SezionaleIVA"];
                            // The same icon is loaded for every row, once per row read.
                            primanota.ImmagineDoc = Libreria.Varie.CaricaImmagine("Pictures.ico");
                            // The import icon starts hidden and is shown only for entries linked
                            // to a warehouse movement that qualifies below.
                            primanota.swVisibile = Visibility.Hidden;
                            // Example: with the module conditions met, IdTmovmag 120 and
                            // IdCliforTmovag null, the icon is Visible. A zero id or any non-null
                            // IdCliforTmovag hides it.
                            if (!(dr["IdTmovmag"] == DBNull.Value))
                            {
                                primanota.IdMovimentimagazzino = (int)dr["IdTmovmag"];
                                swVisibile = VisibilitaImportDocumenti;
                                if (primanota.IdMovimentimagazzino.IsNullOrZero())
                                    swVisibile = Visibility.Hidden;
                                if (!(dr["IdCliforTmovag"] == DBNull.Value))
                                    swVisibile = Visibility.Hidden;
                                primanota.swVisibile = swVisibile;
                            }
                            // Every entry starts selected; the account filter after reading can
                            // only clear this flag, and the final query keeps only flagged
                            // entries.
                            primanota.swSelezione = true;
                            // Causale filter: if no causale is checked, the entry is kept.
                            // Otherwise, with causali 4 and 9 checked, an entry with
                            // IdCausaleContabile 7 is not added. First() expects the entry's
                            // causale to exist in the combo list.
                            if (listacausalicombo.Where(x => x.IsSelected == true).Count() == 0 || listacausalicombo.Where(x => x.Id == primanota.IdCausaleContabile).First().IsSelected == true)
                                datiGriglia.Add(primanota);

                        }
                        // Advances from the header set to the account-line set; the order of the
                        // three SELECTs in the batch fixes this order.
                        dr.NextResult();
                        while (dr.Read())
                        {
                            Primanotaconti primanotaconti = new Primanotaconti();

                            primanotaconti.Id = (Int32)dr["Id"];
                            primanotaconti.IdPrimaNota = (Int32)dr["IdPrimaNota"];
                            // Linear search per line over the kept headers. When a header appears
                            // more than once because of several warehouse movements,
                            // FirstOrDefault attaches the line to the first copy only.
                            var recordriferimento = datiGriglia.Where(dati => dati.Id == primanotaconti.IdPrimaNota).FirstOrDefault();
                            // A null result means the header was dropped by the causale check, so
                            // the line is skipped without reading its other columns.
                            if (recordriferimento != null)
                            {
                                primanotaconti.Rigo = (Int32)dr["Rigo"];
                                primanotaconti.TipoConto = (String)dr["TipoConto"];
                                // The readable account-type label is derived from the one-letter
                                // code by DescrizioneTipoConto.
                                primanotaconti.DescrizioneTipo = DescrizioneTipoConto(primanotaconti.TipoConto);
                                primanotaconti.IdScheda = (Int32)dr["IdScheda"];
                                if (!(dr["DescrizioneRigo"] == DBNull.Value))
                                    primanotaconti.DescrizioneRigo = (String)dr["DescrizioneRigo"];
                                if (!(dr["ImportoDare"] == DBNull.Value))
                                    primanotaconti.ImportoDare = (decimal)dr["ImportoDare"];
                                if (!(dr["ImportoAvere"] == DBNull.Value))
                                    primanotaconti.ImportoAvere = (decimal)dr["ImportoAvere"];
                                if (!(dr["swAnnullabile"] == DBNull.Value))
                                    primanotaconti.swAnnullabile = (bool)dr["swAnnullabile"];
                                if (!(dr["DataInizioRateo"] == DBNull.Value))
                                    primanotaconti.DataInizioRateo = (DateTime)dr["DataInizioRateo"];
                                if (!(dr["DataFineRateo"] == DBNull.Value))
                                    primanotaconti.DataFineRateo = (DateTime)dr["DataFineRateo"];
                                if (!(dr["NumeroGiornaleBollato"] == DBNull.Value))
                                    primanotaconti.NumeroGiornaleBollato = (Int32)dr["NumeroGiornaleBollato"];
                                if (!(dr["SegnoCausale"] == DBNull.Value))
                                    primanotaconti.SegnoCausale = (String)dr["SegnoCausale"];
                                if (!(dr["CalcoloDateRateiRisconti"] == DBNull.Value))
                                    primanotaconti.CalcoloDateRateiRisconti = (String)dr["CalcoloDateRateiRisconti"];
                                if (!(dr["IdSchedaSchedaContabile"] == DBNull.Value))
                                    primanotaconti.IdSchedaSchedaContabile = (int)dr["IdSchedaSchedaContabile"];
                                if (!(dr["IdSchedaClifor"] == DBNull.Value))
                                    primanotaconti.IdSchedaClifor = (int)dr["IdSchedaClifor"];
                                if (!(dr["DescrizioneSchedaContabile"] == DBNull.Value))
                                    primanotaconti.DescrizioneSchedaContabile = (string)dr["DescrizioneSchedaContabile"];
                                if (!(dr["DescrizioneClifor"] == DBNull.Value))
                                    primanotaconti.DescrizioneClifor = (string)dr["DescrizioneClifor"];
                                if (!(dr["ContoScheda"] == DBNull.Value))
                                    primanotaconti.ContoScheda = (int)dr["ContoScheda"];
                                if (!(dr["ContoClifor"] == DBNull.Value))
                                    primanotaconti.ContoClifor = (int)dr["ContoClifor"];
                                // A single line with a non-zero journal number marks the whole
                                // entry as printed in the bound journal.
                                if (!primanotaconti.NumeroGiornaleBollato.IsNullOrZero())
                                    recordriferimento.swGiornaleBollato = true;
                                recordriferimento.ListaConti.Add(primanotaconti);
                            }

                        }
                        // This moves the reader to the VAT lines and uses the same rule for
                        // linking each line to bridator parent entry.
                        dr.NextResult();
                        // Reads VAT lines with the same parent lookup and skip rule as the account
                        // lines.
                        while (dr.Read())
                        {
                            Primanotaiva primanotaiva = new Primanotaiva();

                            primanotaiva.Id = (Int32)dr["Id"];
                            primanotaiva.IdPrimaNota = (Int32)dr["IdPrimaNota"];
                            var recordriferimento = datiGriglia.Where(dati => dati.Id == primanotaiva.IdPrimaNota).FirstOrDefault();
                            if (recordriferimento != null)
                            {
                                if (!(dr["CodiceIva"] == DBNull.Value))
                                    primanotaiva.CodiceIva = ((String)dr["CodiceIva"]).ToUpper();
                                if (!(dr["Imponibile"] == DBNull.Value))
                                    primanotaiva.Imponibile = (decimal)dr["Imponibile"];
                                if (!(dr["Imposta"] == DBNull.Value))
                                    primanotaiva.Imposta = (decimal)dr["Imposta"];
                                if (!(dr["IndetraibilitaIva"] == DBNull.Value))
                                    primanotaiva.IndetraibilitaIva = (decimal)dr["IndetraibilitaIva"];
                                if (!(dr["IndetraibilitaCosti"] == DBNull.Value))
                                    primanotaiva.IndetraibilitaCosti = (decimal)dr["IndetraibilitaCosti"];
                                if (!(dr["swStampaBollato"] == DBNull.Value))
                                    primanotaiva.swStampaBollato = (bool)dr["swStampaBollato"];
                                if (!(dr["DescrizioneCodiceIva"] == DBNull.Value))
                                    primanotaiva.DescrizioneCodiceIva = ((String)dr["DescrizioneCodiceIva"]).ToUpper();
                                if (!(dr["Aliquota"] == DBNull.Value))
                                    primanotaiva.Aliquota =(decimal)dr["Aliquota"];
                                // One VAT line flagged as printed is enough to mark the parent
                                // entry as already in the VAT registers.
                                if (primanotaiva.swStampaBollato == true)
                                    recordriferimento.swRegistriIVA = true;

                                recordriferimento.ListaIva.Add(primanotaiva);
                            }

                        }
                        // Closes the reader before the in-memory filter; the connection itself is
                        // released when the context is disposed.
                        dr.Close();
                    }

                    //Filtro
                    if (!string.IsNullOrEmpty(TipoContoFiltro) || (!FunzioniNumeriche.IsNullOrZero((Int32?)IdCliforFiltro) || !FunzioniNumeriche.IsNullOrZero((Int32?)IdContoFiltro)))
                    {
                        foreach (var primanota in datiGriglia)
                        {
                            //Controllo
                            bool swRiga = false;
                            // Customer, supplier and "S" types are matched against IdCliforFiltro,
                            // and type "G" against IdContoFiltro. Example: type "F" with
                            // IdCliforFiltro 57 keeps an entry only if some line has TipoConto "F"
                            // and IdScheda 57.
                            switch (TipoContoFiltro)
                            {
                                case "C":
                                case "F":
                                case "S":
                                    foreach (var intestazione in primanota.ListaConti)
                                    {
                                        if (intestazione.TipoConto == TipoContoFiltro)
                                        {
                                            // With no specific id, any line of the requested type
                                            // is enough to keep the entry.
                                            if (IdCliforFiltro.IsNullOrZero()) swRiga = true;
                                            // Comparing int with int? is false when the filter is
                                            // null, so only the check above can match in that
                                            // case.
                                            if (intestazione.IdScheda == IdCliforFiltro)
                                            {
                                                swRiga = true;
                                            }
                                        }
                                    }
                                    break;
                                case "G":
                                    foreach (var conto in primanota.ListaConti)
                                    {
                                        if (conto.TipoConto == TipoContoFiltro)
                                        {
                                            // Same rule as above for general ledger accounts: with
                                            // IdContoFiltro null or zero, any "G" line keeps the
                                            // entry.
                                            if (IdContoFiltro.IsNullOrZero()) swRiga = true;
                                            if (conto.IdScheda == IdContoFiltro)
                                            {
                                                swRiga = true;
                                            }
                                        }

                                    }
                                    break;
                                default:
                                    continue;
                            }

                            // An entry with no matching line is deselected rather than removed,
                            // because removing items while enumerating datiGriglia would throw.
                            if (!swRiga) primanota.swSelezione = false;
                        }

                    }
                }
            }
            // Drops deselected entries and sorts by registration date, then by registration number
            // within the same date. The result is a new collection, separate from datiGriglia.
            var resultSet = new ObservableCollection<Primanota>(datiGriglia.Where(x => x.swSelezione).OrderBy(o => o.DataRegistrazione).ThenBy(o => o.NumeroRegistrazione));
            return resultSet;
        }
    }
}
