/*
 * Loads accounting entries for the current company into a list, each with its account lines and
 * VAT lines. One SQL batch of three SELECT statements is built and run on the EF context's
 * connection, with the same filters applied to each statement. The header rows are read first into
 * Primanota objects, and the account rows and VAT rows are then attached to their parent entry by
 * IdPrimaNota, so the statements must stay in that order. An optional account filter then clears
 * swSelezione on entries that fail it, and the entries still selected are returned sorted by date
 * and number.
 */
using System;
using System.Linq;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Diagnostics;
using System.Collections.ObjectModel;
using System.Data;
using System.Windows.Controls;
using System.Windows;
using Microsoft.Data.SqlClient;
using System.Data.Common;
using LibreriaContabilita.Model;
using Libreria;
using Libreria.DataContext;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Returns entries whose Esercizio equals EsercizioFiltro and whose DataRegistrazione and
        /// NumeroRegistrazione fall within the given bounds, both bounds inclusive. IdAttivita 0
        /// and a null IdCausaleFiltro both mean no filter on that column. TipoContoFiltro,
        /// IdContoFiltro and IdCliforFiltro are applied in memory after loading. The result is a
        /// new collection, separate from the working list.
        /// </summary>
        public static ObservableCollection<LibreriaContabilita.Model.Primanota> GetListaPN(int EsercizioFiltro, int IdAttivita, DateTime DallaDataFiltro, DateTime AllaDataFiltro,
                                      int? IdCausaleFiltro, string TipoContoFiltro, int? IdContoFiltro, int? IdCliforFiltro,
                                      int numeroiniziale, int numerofinale)
        {
            // datipn is reused: it holds the entry being built in the header loop, then the parent
            // found for each account row.
            Primanota datipn = new Primanota();
            ObservableCollection<Primanota> listapn = new ObservableCollection<Primanota>();
            // swVisibileriga is the ceiling for every row and is computed once, while swVisibile
            // is recomputed for each entry that has a linked warehouse movement.
            Visibility swVisibile = Visibility.Visible;
            Visibility swVisibileriga = Visibility.Visible;
            // For example, a user with a module value outside the three listed, or an installation
            // where the Magazzino module is not active, gets swVisibileriga Hidden, so no entry
            // can show its flag as Visible.
            bool controllomodulo = Libreria.Varie.controlloattivazionemodulo((int)EnumModuliAttivabili.Magazzino);
            if (InfoGlobali.ModuloUtente != (int)EnumUtenza.Universale && InfoGlobali.ModuloUtente != (int)EnumUtenza.Completa && InfoGlobali.ModuloUtente != (int)EnumUtenza.ContabilitaIntegrataMagazzino)
                swVisibileriga = Visibility.Hidden;
            if (!controllomodulo)
                swVisibileriga = Visibility.Hidden;
            // The context owns the connection opened below, and disposing it at the end of this
            // block releases that connection.
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // string.Format with no placeholders returns the text unchanged, so this is a
                // plain string start.
                string sSql = string.Format("select primanota.*, ");
                sSql = sSql + "causalicontabili.Codice, causalicontabili.Descrizione as DescrizioneCausale, causalicontabili.SezionaleIVA, causalicontabili.swReverseCharge, ";
                sSql = sSql + "causalicontabili.swIvaDifferita, causalicontabili.CompetenzaIVA, causalicontabili.swAcquistiVentilazione, ";
                sSql = sSql + "modellicontabili.RegistroIVA, modellicontabili.AggiornamentoIva, ";
                // The warehouse columns are aliased so that result["Id"] below still reads
                // primanota's own Id from primanota.*.
                sSql = sSql + "movimentimagazzino.Id as IdTmovmag, movimentimagazzino.IdClifor as IdCliforTmovag ";
                sSql = sSql + "from primanota ";
                sSql = sSql + "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                sSql = sSql + "inner join modellicontabili on modellicontabili.id = causalicontabili.IdModellicontabili ";
                // The LEFT OUTER JOIN keeps entries with no warehouse movement, and for those
                // IdTmovmag comes back as DBNull.
                sSql = sSql + "LEFT OUTER JOIN movimentimagazzino ON movimentimagazzino.idprimanota = primanota.Id ";
                // Each optional clause ends with " and ", so the next clause, which is always
                // present, completes the condition.
                sSql = sSql + "where primanota.IdAzienda = " + InfoGlobali.IdAziendaCorrente + " and ";
                if (IdAttivita != 0)
                    sSql = sSql + "primanota.IdAttivita = " + IdAttivita + " and ";
                // @datainizio and @datafine are bound once on the command and shared by all three
                // statements, so the date range is identical across the batch.
                sSql = sSql + "primanota.Esercizio = " + EsercizioFiltro + " and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                sSql = sSql + "primanota.Esercizio = " + EsercizioFiltro + " and ";
                // Both bounds are inclusive, so numeroiniziale 1 and numerofinale 100 take
                // registrations 1 through 100.
                sSql = sSql + "primanota.NumeroRegistrazione >= " + numeroiniziale + " and primanota.NumeroRegistrazione <= " + numerofinale;
                // The causale filter is added only when a value is given, and the same check is
                // repeated for each statement.
                if (IdCausaleFiltro != null)
                    sSql = sSql + " and primanota.IdCausaleContabile = " + IdCausaleFiltro + ";";
                // The account lines are selected through a join back to primanota with the same
                // filters, so each row here belongs to an entry loaded from the first result set.
                // Changing one statement's filter without the others would leave lines with no
                // parent in listapn.
                sSql = sSql + "select primanotaconti.*, ";
                sSql = sSql + "anagrafica.RagionprineVane as DescrizioneClifor,clifor.Codice as ContoClifor, ";
                sSql = sSql + "schedecontabili.Descrizione as DescrizioneSchedaContabile,schedecontabili.Codice as ContoScheda ";
                sSql = sSql + "from primanotaconti ";
                sSql = sSql + "inner join primanota on primanota.id = primanotaconti.IdPrimaNota ";
                // Lines with TipoConto 'G' get their description and code from schedecontabili,
                // and all other types get theirs from clifor and anagrafica. So on any row at most
                // one of the two description/code pairs is non-null.
                sSql = sSql + "LEFT OUTER join schedecontabili on schedecontabili.id = primanotaconti.IdScheda and primanotaconti.TipoConto = 'G'";
                sSql = sSql + "LEFT OUTER join clifor on clifor.id = primanotaconti.IdScheda and primanotaconti.TipoConto <> 'G'";
                sSql = sSql + "LEFT OUTER join anagrafica on anagrafica.id = clifor.IdAnagrafica ";
                // Rows with IdScheda 0 are left out and never reach ListaConti.
                sSql = sSql + "where primanota.IdAzienda = " + InfoGlobali.IdAziendaCorrente + " and IdScheda !=0 and ";
                if (IdAttivita != 0)
                    sSql = sSql + "primanota.IdAttivita = " + IdAttivita + " and ";
                sSql = sSql + "primanota.Esercizio = " + EsercizioFiltro + " and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                sSql = sSql + "primanota.NumeroRegistrazione >= " + numeroiniziale + " and primanota.NumeroRegistrazione <= " + numerofinale;
                if (IdCausaleFiltro != null)
                    sSql = sSql + " and primanota.IdCausaleContabile = " + IdCausaleFiltro + ";";
                // The VAT lines are filtered the same way. codiciiva is joined on Codice with a
                // left join, so a line whose code has no match keeps null DescrizioneCodiceIva and
                // Aliquota.
                sSql = sSql + "select primanotaiva.*,codiciiva.Descrizione as DescrizioneCodiceIva,codiciiva.Aliquota as Aliquota from primanotaiva ";
                sSql = sSql + "inner join primanota on primanota.id = primanotaiva.IdPrimaNota ";
                sSql = sSql + "LEFT OUTER join codiciiva on codiciiva.Codice = primanotaiva.CodiceIva ";
                sSql = sSql + "where primanota.IdAzienda = " + InfoGlobali.IdAziendaCorrente + " and ";
                if (IdAttivita != 0)
                    sSql = sSql + "primanota.IdAttivita = " + IdAttivita + " and ";
                sSql = sSql + "primanota.Esercizio = " + EsercizioFiltro + " and primanota.DataRegistrazione >= @datainizio and primanota.DataRegistrazione <= @datafine and ";
                sSql = sSql + "primanota.NumeroRegistrazione >= " + numeroiniziale + " and primanota.NumeroRegistrazione <= " + numerofinale;
                if (IdCausaleFiltro != null)
                    sSql = sSql + " and primanota.IdCausaleContabile = " + IdCausaleFiltro + ";";
                // The command runs on the context's own connection and is disposed on leaving this
                // block.
                using (var command = db.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sSql;
                    // The two dates are passed as DateTime parameters rather than being written
                    // into the SQL text like the other filters.
                    var param = new SqlParameter();
                    param.ParameterName = "@datainizio";
                    param.Value = DallaDataFiltro;
                    param.DbType = DbType.DateTime;
                    param.Direction = ParameterDirection.Input;
                    command.Parameters.Add(param);
                    var param1 = new SqlParameter();
                    param1.ParameterName = "@datafine";
                    param1.Value = AllaDataFiltro;
                    param1.DbType = DbType.DateTime;
                    param1.Direction = ParameterDirection.Input;
                    command.Parameters.Add(param1);
                    // The connection must be open before ExecuteReader, because the command was
                    // created from it directly rather than through an EF query.
                    db.Database.OpenConnection();
                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            // Each entry gets empty ListaConti and ListaIva collections here,
                            // because the later loops add to them without checking for null.
                            datipn = new Primanota();
                            datipn.ListaConti = new ObservableCollection<Primanotaconti>();
                            datipn.ListaIva = new ObservableCollection<Primanotaiva>();
                            datipn.Id = (int)result["Id"];
                            // The casts unbox directly, so each target type must match the
                            // column's type exactly; IdAzienda is read as short.
                            datipn.IdAzienda = (short)result["IdAzienda"];
                            datipn.IdAttivita = (int)result["IdAttivita"];
                            datipn.Esercizio = (int)result["Esercizio"];
                            datipn.DataRegistrazione = (DateTime)result["DataRegistrazione"];
                            datipn.NumeroRegistrazione = (int)result["NumeroRegistrazione"];
                            datipn.IdCausaleContabile = (int)result["IdCausaleContabile"];
                            // Nullable columns are compared with DBNull.Value before casting,
                            // because unboxing DBNull would throw. Columns read without this check
                            // are expected never to be null.
                            if (result["DescrizioneRegistrazione"] != DBNull.Value)
                                datipn.DescrizioneRegistrazione = (string)result["DescrizioneRegistrazione"];
                            if (result["DataDocumento"] != DBNull.Value)
                                datipn.DataDocumento = (DateTime?)result["DataDocumento"];
                            if (result["DataRicezioneDocumento"] != DBNull.Value)
                                datipn.DataRicezioneDocumento = (DateTime?)result["DataRicezioneDocumento"];
                            if (result["DataRegistroIva"] != DBNull.Value)
                                datipn.DataRegistroIva = (DateTime?)result["DataRegistroIva"];
                            if (result["NumeroDocumento"] != DBNull.Value)
                                datipn.NumeroDocumento = (string)result["NumeroDocumento"];
                            if (result["ProtocolloIva"] != DBNull.Value)
                                datipn.ProtocolloIva = (int?)result["ProtocolloIva"];
                            if (result["ProtocolloIvaBis"] != DBNull.Value)
                                datipn.ProtocolloIvaBis = (int?)result["ProtocolloIvaBis"];
                            if (result["ProtocolloCEEIva"] != DBNull.Value)
                                datipn.ProtocolloCEEIva = (int?)result["ProtocolloCEEIva"];
                            if (result["ProtocolloCEEIvaBis"] != DBNull.Value)
                                datipn.ProtocolloCEEIvaBis = (int?)result["ProtocolloCEEIvaBis"];
                            if (result["DataCompetenza"] != DBNull.Value)
                                datipn.DataCompetenza = (DateTime?)result["DataCompetenza"];
                            if (result["TotaleRegistrazione"] != DBNull.Value)
                                datipn.TotaleRegistrazione = (decimal?)result["TotaleRegistrazione"];
                            if (result["IdCentrocosto"] != DBNull.Value)
                                datipn.IdCentrocosto = (int?)result["IdCentrocosto"];
                            if (result["IdAppaltoCommessa"] != DBNull.Value)
                                datipn.IdAppaltoCommessa = (int?)result["IdAppaltoCommessa"];
                            if (result["IdCantiere"] != DBNull.Value)
                                datipn.IdCantiere = (int?)result["IdCantiere"];
                            if (result["CodicePagamento"] != DBNull.Value)
                                datipn.CodicePagamento = (string)result["CodicePagamento"];
                            if (result["TipoContropartita"] != DBNull.Value)
                                datipn.TipoContropartita = (string)result["TipoContropartita"];
                            if (result["Contropartita"] != DBNull.Value)
                                datipn.Contropartita = (int?)result["Contropartita"];
                            if (result["IdPrimaNotaIvaperCassa"] != DBNull.Value)
                                datipn.IdPrimaNotaIvaperCassa = (int?)result["IdPrimaNotaIvaperCassa"];
                            if (result["TipoBlackList"] != DBNull.Value)
                                datipn.TipoBlackList = (string)result["TipoBlackList"];
                            if (result["swSpesometro"] != DBNull.Value)
                                datipn.swSpesometro = (bool?)result["swSpesometro"];
                            if (result["swProtocolloBloccato"] != DBNull.Value)
                                datipn.swProtocolloBloccato = (bool?)result["swProtocolloBloccato"];
                            if (result["swAperturaChiusura"] != DBNull.Value)
                                datipn.swAperturaChiusura = (string)result["swAperturaChiusura"];
                            if (result["NoleggioLeasing"] != DBNull.Value)
                                datipn.NoleggioLeasing = (string)result["NoleggioLeasing"];
                            if (result["swAutoFattura"] != DBNull.Value)
                                datipn.swAutoFattura = (bool?)result["swAutoFattura"];
                            if (result["swSanMarino"] != DBNull.Value)
                                datipn.swSanMarino = (bool?)result["swSanMarino"];
                            if (result["swOperazioniTurismo"] != DBNull.Value)
                                datipn.swOperazioniTurismo = (bool?)result["swOperazioniTurismo"];
                            if (result["DataIncassoPagamento"] != DBNull.Value)
                                datipn.DataIncassoPagamento = (DateTime?)result["DataIncassoPagamento"];
                            if (result["ProtocolloIncassiPagamenti"] != DBNull.Value)
                                datipn.ProtocolloIncassiPagamenti = (int?)result["ProtocolloIncassiPagamenti"];
                            if (result["RegistroIva"] != DBNull.Value)
                                datipn.RegistroIva = (string)result["RegistroIva"];
                            if (result["DescrizioneCausale"] != DBNull.Value)
                                datipn.DescrizioneCausale = (string)result["DescrizioneCausale"];
                            if (result["swReverseCharge"] != DBNull.Value)
                                datipn.swReverseCharge = (bool?)result["swReverseCharge"];
                            if (result["AggiornamentoIva"] != DBNull.Value)
                                datipn.AggiornamentoIva = (string)result["AggiornamentoIva"];
                            if (result["swIvaDifferita"] != DBNull.Value)
                                datipn.swIvaDifferita = (bool?)result["swIvaDifferita"];
                            if (result["CompetenzaIVA"] != DBNull.Value)
                                datipn.CompetenzaIVA = (string)result["CompetenzaIVA"];
                            if (result["swAcquistiVentilazione"] != DBNull.Value)
                                datipn.swAcquistiVentilazione = (bool?)result["swAcquistiVentilazione"];
                            if (result["SezionaleIVA"] != DBNull.Value)
                                datipn.SezionaleIVA = (int?)result["SezionaleIVA"];
                            // The icon is loaded again for every entry row through
                            // Libreria.Varie.CaricaImmagine.
                            datipn.ImmagineDoc = Libreria.Varie.CaricaImmagine("Pictures.ico");
                            // swVisibile starts Hidden and can become Visible only when a
                            // warehouse movement is linked.
                            datipn.swVisibile = Visibility.Hidden;
                            // For example, with swVisibileriga Visible, IdTmovmag 12 and
                            // IdCliforTmovag null, the entry becomes Visible. With IdCliforTmovag
                            // 5 it stays Hidden, and with IdTmovmag 0 it is Hidden because
                            // IsNullOrZero is true.
                            if (result["IdTmovmag"] != DBNull.Value)
                            {
                                datipn.IdMovimentimagazzino = (int?)result["IdTmovmag"];
                                swVisibile = swVisibileriga;
                                if (datipn.IdMovimentimagazzino.IsNullOrZero())
                                    swVisibile = Visibility.Hidden;
                                if (result["IdCliforTmovag"] != DBNull.Value)
                                    swVisibile = Visibility.Hidden;
                                datipn.swVisibile = swVisibile;
                            }
                            // Every loaded entry starts selected, and only the account filter
                            // further down can clear it.
                            datipn.swSelezione = true;
                            listapn.Add(datipn);
                        }
                        // NextResult moves the reader to the second SELECT, so the reading order
                        // here must follow the order of the statements in sSql.
                        result.NextResult();                        // carica i conti
                        while (result.Read())
                        {
                            Primanotaconti pnc = new Primanotaconti();
                            pnc.Id = (int)result["Id"];
                            pnc.IdPrimaNota = (int)result["IdPrimaNota"];
                            pnc.Rigo = (int)result["Rigo"];
                            pnc.TipoConto = (string)result["TipoConto"];
                            // DescrizioneTipo is derived from the TipoConto just read, through
                            // DescrizioneTipoConto.
                            pnc.DescrizioneTipo = DescrizioneTipoConto(pnc.TipoConto);
                            pnc.IdScheda = (int)result["IdScheda"];
                            if (result["DescrizioneRigo"] != DBNull.Value)
                                pnc.DescrizioneRigo = (string)result["DescrizioneRigo"];
                            if (result["ImportoDare"] != DBNull.Value)
                                pnc.ImportoDare = (decimal?)result["ImportoDare"];
                            if (result["ImportoAvere"] != DBNull.Value)
                                pnc.ImportoAvere = (decimal?)result["ImportoAvere"];
                            if (result["swAnnullabile"] != DBNull.Value)
                                pnc.swAnnullabile = (bool?)result["swAnnullabile"];
                            if (result["DataInizioRateo"] != DBNull.Value)
                                pnc.DataInizioRateo = (DateTime?)result["DataInizioRateo"];
                            if (result["DataFineRateo"] != DBNull.Value)
                                pnc.DataFineRateo = (DateTime?)result["DataFineRateo"];
                            if (result["NumeroGiornaleBollato"] != DBNull.Value)
                                pnc.NumeroGiornaleBollato = (int?)result["NumeroGiornaleBollato"];
                            if (result["SegnoCausale"] != DBNull.Value)
                                pnc.SegnoCausale = (string)result["SegnoCausale"];
                            if (result["CalcoloDateRateiRisconti"] != DBNull.Value)
                                pnc.CalcoloDateRateiRisconti = (string)result["CalcoloDateRateiRisconti"];
                            if (result["IdSchedaSchedaContabile"] != DBNull.Value)
                                pnc.IdSchedaSchedaContabile = (int?)result["IdSchedaSchedaContabile"];
                            if (result["IdSchedaClifor"] != DBNull.Value)
                                pnc.IdSchedaClifor = (int?)result["IdSchedaClifor"];
                            if (result["DescrizioneSchedaContabile"] != DBNull.Value)
                                pnc.DescrizioneSchedaContabile = (string)result["DescrizioneSchedaContabile"];
                            if (result["DescrizioneClifor"] != DBNull.Value)
                                pnc.DescrizioneClifor = (string)result["DescrizioneClifor"];
                            // ContoScheda and ContoClifor come from the Codice columns of
                            // schedecontabili and clifor and are unboxed as int.
                            if (result["ContoScheda"] != DBNull.Value)
                                pnc.ContoScheda = (int)result["ContoScheda"];
                            if (result["ContoClifor"] != DBNull.Value)
                                pnc.ContoClifor = (int)result["ContoClifor"];
                            // The parent is found by a linear scan of listapn for each line, so
                            // the cost grows with entries times lines.
                            datipn = listapn.Where(dati => dati.Id == pnc.IdPrimaNota).FirstOrDefault();
                            // An entry counts as printed in the journal when any of bridator lines
                            // carries a non-zero NumeroGiornaleBollato.
                            if (!pnc.NumeroGiornaleBollato.IsNullOrZero())
                                datipn.swGiornaleBollato = true;
                            // Lines are appended in the order the reader returns them; the
                            // statement has no ORDER BY, so Rigo order is not guaranteed.
                            datipn.ListaConti.Add(pnc);
                        }
                        result.NextResult();                        // carica gli iva
                        while (result.Read())
                        {
                            Primanotaiva pni = new Primanotaiva();
                            pni.Id = (int)result["Id"];
                            pni.IdPrimaNota = (int)result["IdPrimaNota"];
                            if (result["CodiceIva"] != DBNull.Value)
                                pni.CodiceIva = ((string)result["CodiceIva"]).ToUpper();
                            if (result["Imponibile"] != DBNull.Value)
                                pni.Imponibile = (decimal?)result["Imponibile"];
                            if (result["Imposta"] != DBNull.Value)
                                pni.Imposta = (decimal?)result["Imposta"];
                            if (result["IndetraibilitaIva"] != DBNull.Value)
                                pni.IndetraibilitaIva = (decimal?)result["IndetraibilitaIva"];
                            if (result["IndetraibilitaCosti"] != DBNull.Value)
                                pni.IndetraibilitaCosti = (decimal?)result["IndetraibilitaCosti"];
                            if (result["swStampaBollato"] != DBNull.Value)
                                pni.swStampaBollato = (bool?)result["swStampaBollato"];
                            if (result["DescrizioneCodiceIva"] != DBNull.Value)
                                pni.DescrizioneCodiceIva = ((string)result["DescrizioneCodiceIva"]).ToUpper();
                            if (result["Aliquota"] != DBNull.Value)
                                pni.Aliquota = (decimal)result["Aliquota"];
                            // The parent lookup mirrors the account loop but uses its own
                            // variable, leaving datipn untouched.
                            var datipnretriva = listapn.Where(dati => dati.Id == pni.IdPrimaNota).FirstOrDefault();
                            // An entry is marked as in the VAT registers when any of bridator VAT lines
                            // has swStampaBollato set. A null value counts as false.
                            if (pni.swStampaBollato.GetValueOrDefault())
                                datipnretriva.swRegistriIVA = true;
                            datipnretriva.ListaIva.Add(pni);
                        }
                        // The reader is closed here, while the connection stays open until the
                        // context is disposed.
                        result.Close();
                    }
                }
                /// applico il filtro scelto sulla selezione
                if ((!string.IsNullOrEmpty(TipoContoFiltro) || !IdCliforFiltro.IsNullOrZero()) || !IdContoFiltro.IsNullOrZero())
                {
                    // Entries are not removed from listapn here; swSelezione is cleared, and the
                    // final query drops them.
                    foreach (var q in listapn)
                    {
                        // swcontroconto records whether any line of the entry satisfies the
                        // filter.
                        Boolean swcontroconto = false;
                        switch (TipoContoFiltro)
                        {
                            // For types C, F and S the id filter is IdCliforFiltro. For example,
                            // with TipoContoFiltro "C" and IdCliforFiltro 7, an entry passes only
                            // if one of its lines has TipoConto "C" and IdScheda 7. With
                            // IdCliforFiltro null or 0, any "C" line is enough.
                            case "C":
                            case "F":
                            case "S":
                                foreach (var v in q.ListaConti)
                                {
                                    if (v.TipoConto == TipoContoFiltro)
                                    {
                                        if (IdCliforFiltro.IsNullOrZero())
                                            swcontroconto = true;
                                        if (v.IdScheda == IdCliforFiltro)
                                            swcontroconto = true;
                                    }
                                }
                                break;
                            // For type G the id filter is IdContoFiltro instead, matched against
                            // IdScheda in the same way.
                            case "G":
                                foreach (var x in q.ListaConti)
                                {
                                    if (x.TipoConto == TipoContoFiltro)
                                    {
                                        if (IdContoFiltro.IsNullOrZero())
                                            swcontroconto = true;
                                        if (x.IdScheda == IdContoFiltro)
                                            swcontroconto = true;
                                    }
                                }
                                if (!swcontroconto)
                                    q.swSelezione = false;
                                break;
                            // For any other TipoContoFiltro, including an empty one, continue
                            // skips the clearing below. So, for example, an empty type with
                            // IdCliforFiltro 7 keeps every entry selected.
                            default:
                                {
                                    continue;
                                }
                        }
                        // An entry with no matching line is deselected; this is reached only from
                        // the C, F, S and G cases.
                        if (!swcontroconto)
                            q.swSelezione = false;
                    }
                }
            }
            // Only selected entries are kept, sorted by DataRegistrazione and then by
            // NumeroRegistrazione. For example, two entries on the same day numbered 12 and 9 come
            // out as 9 then 12.
            ObservableCollection<Primanota> listasol = new ObservableCollection<Primanota>(listapn
                .Where(x => x.swSelezione == true)
                .OrderBy(o => o.DataRegistrazione)
                .ThenBy(o => o.NumeroRegistrazione)
                );
            return listasol;
        }

    }
}
