/*
 * Builds the filtered, sorted list of warehouse movements that the user sees, and separately marks
 * movements as having a signed copy. GetListaMovimentiMagazzino runs two raw SQL commands, each on
 * a new LibreriaDBContext. The first loads order rows with their evaded quantities, which
 * CalcoloStatoOrdine adds up per movement to give an evasion state. The second loads movement
 * headers with their open balance. Both commands share one array of filter values, which
 * AggiungiParametro binds to each command. Headers are then filtered again in memory on evasion
 * state, number range and document type, and are sorted before they are returned. LockMovimenti
 * colours locked rows afterwards, and DocumentiFirmati updates movements through Entity Framework.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using MovimentiMagazzino.Model;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Linq;
using System.Windows.Media;

namespace MovimentiMagazzino.DataAccess
{
    public partial class MovimentiMagazzinoProvider
    {
        /// <summary>
        /// 1) Sql per prendere la lista degli ordini a fornitori per calcolarne lo stato di evasione
        /// 2) Lista della testata dei mivimenti di magazzino considerando anche una ricerca per descrizione riga
        /// 3) Pasa tutti gli elementi trovati per calcolare lo stato di evasione e il saldo della partita
        /// 4) traspongo nella classe del Model e solo quando supera tutti i filtri impostai
        /// </summary>
        /// <param name="DallaDataFiltro">filtro dalla data</param>
        /// <param name="AllaDataFiltro">filtro alla data</param>
        /// <param name="dalnumero">filtro dal numero</param>
        /// <param name="alnumero">filtro al numero</param>
        /// <param name="IdDocumentoMagazzinoFiltro">documento</param>
        /// <returns>Elenco filtrato di dati</returns>
        public ObservableCollection<ListaMovimentimagazzino> GetListaMovimentiMagazzino(DateTime? DallaDataFiltro, DateTime? AllaDataFiltro,
            long dalnumero, long alnumero, int sezionale, int? IdDocumentoMagazzinoFiltro, string TipoRichiestaFiltro,
            int? IdCliforFiltro, int? IdDepositoFiltro, string TipoDocumentoFiltro, string TipoEvasioneFiltro, bool DocumentiSospesiFiltro,
            int? IdAppaltoCommessaFiltro, int? IdCantiereFiltro, int? IdCentroCostoFiltro, int? iddestinazione, bool swsplitpayment, bool swnonfatturare, bool? swgiafatturato, string descrizionerigo, bool swFeNoninviate, ObservableCollection<Tabelle> listaTipoDocumenti, bool swricerca)
        {
            #region 1) Sql per prendere la lista degli ordini a fornitori per calcolarne lo stato di evasione
            // Each entry is one order row: the movement Id it belongs to, its imputed quantity and
            // the quantity evaded by later rows. Several entries can share a movement Id, and
            // CalcoloStatoOrdine adds them up per movement.
            ObservableCollection<ListaOrdini> listaOrdini = new ObservableCollection<ListaOrdini>();
            // The same sixteen name/value pairs are bound to both SQL commands, so a parameter
            // added here is visible to both queries. AggiungiParametro turns each null value into
            // DBNull.
            SqlParameter[] parame = new SqlParameter[16];
            parame[0] = new SqlParameter() { ParameterName = "idazienda", Value = InfoGlobali.IdAziendaCorrente };
            parame[1] = new SqlParameter() { ParameterName = "sezionale", Value = sezionale };
            parame[2] = new SqlParameter() { ParameterName = "dalladata", Value = DallaDataFiltro };
            parame[3] = new SqlParameter() { ParameterName = "alladata", Value = AllaDataFiltro };
            parame[4] = new SqlParameter() { ParameterName = "IdDocumentoMagazzinoFiltro", Value = IdDocumentoMagazzinoFiltro };
            parame[5] = new SqlParameter() { ParameterName = "IdAppaltoCommessaFiltro", Value = IdAppaltoCommessaFiltro };
            parame[6] = new SqlParameter() { ParameterName = "IdCantiereFiltro", Value = IdCantiereFiltro };
            parame[7] = new SqlParameter() { ParameterName = "IdCentroCostoFiltro", Value = IdCentroCostoFiltro };
            int? appid = null;
            // A null or zero destination is sent as null, and the SQL reads a null parameter as no
            // destination filter.
            if (!FunzioniNumeriche.IsNullOrZero(iddestinazione)) appid = iddestinazione;
            parame[8] = new SqlParameter() { ParameterName = "iddestinazione", Value = appid };
            parame[9] = new SqlParameter() { ParameterName = "TipoRichiesta", Value = TipoRichiestaFiltro };
            parame[10] = new SqlParameter() { ParameterName = "IdCliforFiltro", Value = IdCliforFiltro };
            parame[11] = new SqlParameter() { ParameterName = "IdDepositoFiltro", Value = IdDepositoFiltro };
            bool? appDocumentiSospesiFiltro = null;
            // The flag is sent as null when IsNullOrZero holds for it, and a null value switches
            // the suspended-document condition off in the SQL.
            if (!FunzioniNumeriche.IsNullOrZero(DocumentiSospesiFiltro)) appDocumentiSospesiFiltro = DocumentiSospesiFiltro;
            parame[12] = new SqlParameter() { ParameterName = "DocumentiSospesiFiltro", Value = appDocumentiSospesiFiltro };
            parame[13] = new SqlParameter() { ParameterName = "swsplitpayment", Value = swsplitpayment };
            parame[14] = new SqlParameter() { ParameterName = "swnonfatturare", Value = swnonfatturare };
            parame[15] = new SqlParameter() { ParameterName = "swgiafatturato", Value = swgiafatturato };
            // The evaso column adds up QuantitaImputata of every row whose IdEvasione points to
            // this order row, and it is NULL when no row evades it. The join inside the subquery
            // hides the outer movimentimagazzino, so the document check compares each evading row
            // with its own movement.
            string sqlcom = "select movimentimagazzino.id,ordine.QuantitaImputata, ";
            sqlcom += "(select sum(isnull(evasi.QuantitaImputata,0)) from movimentimagazzinoarticoli as evasi ";
            sqlcom += "inner join movimentimagazzino on movimentimagazzino.id = evasi.IdMovimentoMagazzino ";
            sqlcom += "where evasi.IdEvasione = ordine.Id and evasi.IdDocumentoMagazzino=movimentimagazzino.IdDocumentiMagazzino) as evaso ";
            sqlcom += "from movimentimagazzinoarticoli as ordine ";
            sqlcom += "inner join movimentimagazzino on movimentimagazzino.id = ordine.IdMovimentoMagazzino ";
            sqlcom += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzino.IdDocumentiMagazzino ";
            sqlcom += "left outer join clifor on clifor.id = movimentimagazzino.IdClifor ";
            // Only article rows with a quantity are read, so the reader below never meets a null
            // QuantitaImputata.
            sqlcom += "where ordine.IdArticolo is not null ";
            sqlcom += "      and ordine.QuantitaImputata is not null  ";
            // Keeps only rows whose own document matches the document of their header movement.
            sqlcom += "      and ordine.IdDocumentoMagazzino = movimentimagazzino.IdDocumentiMagazzino ";
            sqlcom += "      and movimentimagazzino.IdAzienda = @idazienda and movimentimagazzino.Sezionale = @sezionale ";
            sqlcom += "      and (@dalladata is null or movimentimagazzino.DataDocumento >= @dalladata) and (@alladata is null or movimentimagazzino.DataDocumento <= @alladata) ";
            sqlcom += "      and (@IdDocumentoMagazzinoFiltro is null or movimentimagazzino.IdDocumentiMagazzino = @IdDocumentoMagazzinoFiltro) ";
            sqlcom += "      and (@IdAppaltoCommessaFiltro is null or movimentimagazzino.IdAppaltoCommessa = @IdAppaltoCommessaFiltro) ";
            sqlcom += "      and (@IdCantiereFiltro is null or movimentimagazzino.IdCantiere = @IdCantiereFiltro) ";
            sqlcom += "      and (@IdCentroCostoFiltro is null or movimentimagazzino.IdCentroCosto = @IdCentroCostoFiltro) ";
            sqlcom += "      and (@iddestinazione is null or movimentimagazzino.IdDestinazione = @iddestinazione) ";
            // TipoRichiesta 'C' or 'F' matches that exact request type, 'CF' matches either, and
            // 'D' matches deposit documents. The customer/supplier filter applies only with C, F
            // or CF, and the deposit filter only with D. Any other non-null value matches no row,
            // and null turns off the whole condition.
            sqlcom += "      and (@TipoRichiesta is null ";
            sqlcom += "           or ((@TipoRichiesta = 'C' or @TipoRichiesta = 'F') and @TipoRichiesta = documentimagazzino.TipoRichiesta and(@IdCliforFiltro is null or @IdCliforFiltro = movimentimagazzino.IdClifor)) ";
            sqlcom += "           or (@TipoRichiesta = 'CF' and(documentimagazzino.TipoRichiesta = 'C' or documentimagazzino.TipoRichiesta = 'F') and(@IdCliforFiltro is null or @IdCliforFiltro = movimentimagazzino.IdClifor)) ";
            sqlcom += "           or (@TipoRichiesta = 'D' and documentimagazzino.TipoRichiesta = 'D' and(@IdDepositoFiltro is null or @IdDepositoFiltro = movimentimagazzino.IdDeposito))) ";
            // DocumentiSospesiFiltro 0 keeps documents that are not suspended, and a null
            // swSospeso counts as not suspended. 1 keeps suspended documents, and null keeps all
            // of them.
            sqlcom += "\t   and (@DocumentiSospesiFiltro is null or(@DocumentiSospesiFiltro = 0 and(movimentimagazzino.swSospeso = 0 or movimentimagazzino.swSospeso is null)) or(@DocumentiSospesiFiltro = 1 and movimentimagazzino.swSospeso = 1)) ";
            // The split-payment and do-not-invoice switches narrow the list only when true.
            // swgiafatturato has three states: null keeps all, false keeps movements without a
            // deferred invoice, and true keeps those with one.
            sqlcom += "      and (@swsplitpayment = 0 or (@swsplitpayment = 1 and clifor.swSplitPayment = 1)) ";
            sqlcom += "      and (@swnonfatturare = 0 or (@swnonfatturare = 1 and movimentimagazzino.swDDTNonFatturare = 1)) ";
            sqlcom += "      and (@swgiafatturato is null or (@swgiafatturato = 0 and movimentimagazzino.IdFatturaDifferita is null) or (@swgiafatturato = 1 and movimentimagazzino.IdFatturaDifferita is not null)); ";

            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (var command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sqlcom;
                    command.CommandType = System.Data.CommandType.Text;
                    foreach (SqlParameter p in parame) AggiungiParametro(command, p.ParameterName, p.Value);
                    // The connection is opened explicitly because the command is built on the
                    // context's raw connection. Disposing the context at the end of the using
                    // block releases it.
                    context.Database.OpenConnection();
                    // The timeout is 600 seconds, because the correlated subqueries can run long
                    // on a wide date range.
                    command.CommandTimeout = 600;
                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            ListaOrdini ordine = new ListaOrdini();
                            ordine.Id = (int)result["Id"];
                            ordine.QuantitaImputata = (decimal?)result["QuantitaImputata"];
                            // evaso is NULL when nothing evades the row, so Evaso stays unset and
                            // the nullable Sum in CalcoloStatoOrdine skips it.
                            if (result["evaso"] != DBNull.Value) ordine.Evaso = (decimal?)result["evaso"];
                            listaOrdini.Add(ordine);
                        }
                    }
                }
            }
            #endregion

            #region 2) Prendo l'elenco richiesto
            ObservableCollection<ListaMovimentimagazzino> data = new ObservableCollection<ListaMovimentimagazzino>();
            #region Preparo le informazioni sulle partite ( importante se si sviluppa sulle partite )
            // Fills the temp table #appscadenze with one row for each instalment of a partita that
            // is linked to a movement. Each row holds the amount, the payments and abatements of
            // type 'D' or 'N' as decremento, and those of type 'I' as incremento. Partite are
            // limited by the same date bounds as the movements.
            string sqlComm = string.Format("select partitescadenze.IdPartite, partitescadenze.id, partitescadenze.Importo, partite.IdMovimentimagazzino, ");
            sqlComm += "(select sum(isnull(importo,0) + isnull(abbuono,0)) from partiteincassi where partiteincassi.IdScadenza = partitescadenze.id and (tipo = 'D' or tipo = 'N')) as decremento, ";
            sqlComm += "(select sum(isnull(importo,0) + isnull(abbuono,0)) from partiteincassi where partiteincassi.IdScadenza = partitescadenze.id and (tipo = 'I')) as incremento ";
            sqlComm += "into #appscadenze ";
            sqlComm += "from partitescadenze ";
            sqlComm += "inner join partite on partite.id = partitescadenze.IdPartite ";
            sqlComm += "where partite.IdMovimentimagazzino is not null and (@dalladata is null or partite.DataDocumento >= @dalladata) and (@alladata is null or partite.DataDocumento <= @alladata); ";
            // The index on IdMovimentimagazzino serves the per-movement saldo subquery in the next
            // select. The temp table lives only in this connection's session, so every statement
            // that uses it must be in this same command text.
            sqlComm += "CREATE NONCLUSTERED INDEX IdMovimentimagazzino ON #appscadenze (IdMovimentimagazzino ASC); ";
            #endregion

            #region Sviluppo le query filtrando tutti i dati per poi travasare nella classe locale
            sqlComm += "select movimentimagazzino.Id, movimentimagazzino.DataDocumento, movimentimagazzino.NumeroDocumento, movimentimagazzino.IdDocumentiMagazzino, movimentimagazzino.IdClifor, ";
            sqlComm += "movimentimagazzino.TotaleDocumento, movimentimagazzino.TotaleImponibile, movimentimagazzino.TotaleImposta, movimentimagazzino.IdDeposito, movimentimagazzino.IdDepositoCollegato, movimentimagazzino.IdDestinazione, ";
            sqlComm += "movimentimagazzino.RiferimentiDocumento, movimentimagazzino.swSospeso, movimentimagazzino.swCopiaDocumentoFirmata, movimentimagazzino.NumeroColli, ";
            sqlComm += "movimentimagazzino.Utente, movimentimagazzino.UtenteModifica, movimentimagazzino.CodicePagamento, ";
            sqlComm += "documentimagazzino.Id as IdDocumentoMagazzino, documentimagazzino.Codice as DocumentoMagazzino, documentimagazzino.TipoRichiesta, documentimagazzino.TipoDocumento, ";
            sqlComm += "deposito.Codice as Deposito, deposito.Descrizione as DescrizioneDeposito, ";
            sqlComm += "depositocollegato.Codice as codicecollegato, ";
            sqlComm += "anagrafica.RagionprineVane as DescrizioneClifor, ";
            sqlComm += "clifor.swSplitPayment, ";
            sqlComm += "anadesti.RagionprineVane as descrizionedestinazione, anadesti.LocalitaLegale, anadesti.IndirizzoDomicilio, ";
            // The balance of each movement is, over all bridator instalments, the amount minus payments
            // and credit notes plus increases. For example, 100 - 30 + 5 = 75. It is cast to
            // decimal(10,2), so it is rounded to cents before it reaches the model.
            sqlComm += "cast((select sum(isnull(importo,0) - isnull(decremento,0) + isnull(incremento,0)) from #appscadenze where #appscadenze.IdMovimentimagazzino = movimentimagazzino.Id ) as decimal(10,2)) as saldo  ";
            // With a comment-row search or the unsent e-invoice filter, the headers are first
            // written into #elenco, and a later select in the same batch filters them. Otherwise
            // this select is itself the result set.
            if (!string.IsNullOrEmpty(descrizionerigo) || swFeNoninviate) sqlComm += "into #elenco ";
            sqlComm += "from movimentimagazzino ";
            sqlComm += "inner join documentimagazzino on documentimagazzino.id = movimentimagazzino.IdDocumentiMagazzino ";
            sqlComm += "left outer join clifor on clifor.id = movimentimagazzino.IdClifor ";
            sqlComm += "left outer join clifordestinazioni on clifordestinazioni.Id = movimentimagazzino.IdDestinazione ";
            sqlComm += "left outer join anagrafica on anagrafica.Id = clifor.IdAnagrafica ";
            sqlComm += "left outer join anagrafica as anadesti on anadesti.Id = clifordestinazioni.IdAnagrafica ";
            sqlComm += "left outer join deposito on deposito.Id = movimentimagazzino.IdDeposito ";
            sqlComm += "left outer join deposito as depositocollegato on depositocollegato.Id = movimentimagazzino.IdDepositoCollegato ";
            // Company and section always apply. The other header filters below repeat those of the
            // order query.
            sqlComm += "where movimentimagazzino.IdAzienda = @idazienda and movimentimagazzino.Sezionale = @sezionale ";
            // When swricerca is false the full filter set is used. When it is true, only
            // received-invoice movements of the company and section come back, whatever dates or
            // other filters were passed.
            if (!swricerca)
            {
                sqlComm += "      and (@dalladata is null or movimentimagazzino.DataDocumento >= @dalladata) and (@alladata is null or movimentimagazzino.DataDocumento <= @alladata) ";
                sqlComm += "      and (@IdDocumentoMagazzinoFiltro is null or movimentimagazzino.IdDocumentiMagazzino = @IdDocumentoMagazzinoFiltro) ";
                sqlComm += "      and (@IdAppaltoCommessaFiltro is null or movimentimagazzino.IdAppaltoCommessa = @IdAppaltoCommessaFiltro) ";
                sqlComm += "      and (@IdCantiereFiltro is null or movimentimagazzino.IdCantiere = @IdCantiereFiltro) ";
                sqlComm += "      and (@IdCentroCostoFiltro is null or movimentimagazzino.IdCentroCosto = @IdCentroCostoFiltro) ";
                sqlComm += "      and (@iddestinazione is null or movimentimagazzino.IdDestinazione = @iddestinazione) ";
                sqlComm += "      and (@TipoRichiesta is null ";
                sqlComm += "           or ((@TipoRichiesta = 'C' or @TipoRichiesta = 'F') and @TipoRichiesta = documentimagazzino.TipoRichiesta and(@IdCliforFiltro is null or @IdCliforFiltro = movimentimagazzino.IdClifor)) ";
                sqlComm += "           or (@TipoRichiesta = 'CF' and(documentimagazzino.TipoRichiesta = 'C' or documentimagazzino.TipoRichiesta = 'F') and(@IdCliforFiltro is null or @IdCliforFiltro = movimentimagazzino.IdClifor)) ";
                sqlComm += "           or (@TipoRichiesta = 'D' and documentimagazzino.TipoRichiesta = 'D' and(@IdDepositoFiltro is null or @IdDepositoFiltro = movimentimagazzino.IdDeposito))) ";
                sqlComm += "\t   and (@DocumentiSospesiFiltro is null or(@DocumentiSospesiFiltro = 0 and(movimentimagazzino.swSospeso = 0 or movimentimagazzino.swSospeso is null)) or(@DocumentiSospesiFiltro = 1 and movimentimagazzino.swSospeso = 1)) ";
                sqlComm += "      and (@swsplitpayment = 0 or (@swsplitpayment = 1 and clifor.swSplitPayment = 1)) ";
                sqlComm += "      and (@swnonfatturare = 0 or (@swnonfatturare = 1 and movimentimagazzino.swDDTNonFatturare = 1)) ";
                sqlComm += "      and (@swgiafatturato is null or (@swgiafatturato = 0 and movimentimagazzino.IdFatturaDifferita is null) or (@swgiafatturato = 1 and movimentimagazzino.IdFatturaDifferita is not null)); ";
                if (!string.IsNullOrEmpty(descrizionerigo))
                {
                    // The text is trimmed and wrapped in % signs so that LIKE matches it anywhere
                    // in the row description. For example, ' bolt ' becomes '%bolt%'.
                    descrizionerigo = "%" + descrizionerigo.Trim() + "%";
                    sqlComm += "select * from #elenco where exists (select * from movimentimagazzinoarticoli ";
                    // Only comment rows (TipoRigo 'C') are searched. A document is kept if any one
                    // of bridator rows matches.
                    sqlComm += "where TipoRigo = 'C' and DescrizioneRigo like @descrizionerigo and movimentimagazzinoarticoli.IdMovimentoMagazzino = #elenco.id) ";
                }
                // Keeps only movements whose document type has an e-invoice type and that have no
                // entry in tabellafe with provenance 'M' and their Id.
                if (swFeNoninviate)
                {
                    sqlComm += "select #elenco.* from #elenco ";
                    sqlComm += "inner join documentimagazzino on documentimagazzino.Id = #elenco.IdDocumentiMagazzino ";
                    sqlComm += "where documentimagazzino.FETipoDocumento is not null and not exists (select * from tabellafe where tabellafe.Provenienza = 'M' and tabellafe.IdProvenienza = #elenco.Id) ";
                }
            }
            else
            {
                // This single condition takes the place of all the date, document and flag filters
                // above.
                sqlComm += "      and swFatturaRicevuta = 1 ";
            }
            #endregion
            #endregion

            #region esecuzione della query e trasposizione
            // Runs the whole batch of temp table, index and selects as one command. The reader
            // takes the first result set it returns.
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                using (var command = context.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sqlComm;
                    command.CommandType = System.Data.CommandType.Text;
                    foreach (SqlParameter p in parame) AggiungiParametro(command, p.ParameterName, p.Value);
                    // descrizionerigo is bound every time, but the SQL refers to it only when the
                    // LIKE clause was added.
                    AggiungiParametro(command, "descrizionerigo", descrizionerigo);
                    context.Database.OpenConnection();
                    command.CommandTimeout = 600;
                    using (var result = command.ExecuteReader())
                    {
                        while (result.Read())
                        {
                            #region  trasposizione del dato
                            // swtrovato starts true, and any in-memory filter below may clear it.
                            // Only rows that are still true get the remaining fields and are added
                            // to the list.
                            bool swtrovato = true;
                            ListaMovimentimagazzino lsdati = new ListaMovimentimagazzino();
                            string tipodocumento = string.Empty;

                            lsdati.Id = (int)result["Id"];
                            lsdati.DataDocumento = (DateTime)result["DataDocumento"];
                            lsdati.IdDocumentoMagazzino = (int)result["IdDocumentoMagazzino"];
                            lsdati.DocumentoMagazzino = (string)result["DocumentoMagazzino"];
                            tipodocumento = (string)result["TipoDocumento"];
                            if (result["NumeroDocumento"] != DBNull.Value) lsdati.NumeroDocumento = (string)result["NumeroDocumento"];
                            if (result["swCopiaDocumentoFirmata"] != DBNull.Value) lsdati.swCopiaDocumentoFirmata = (bool?)result["swCopiaDocumentoFirmata"];
                            if (result["Utente"] != DBNull.Value) lsdati.Utente = (string)result["Utente"];
                            if (result["UtenteModifica"] != DBNull.Value) lsdati.UtenteModifica = (string)result["UtenteModifica"];
                            // UtenteVisualizza shows the creator, or the last editor with a '*' in
                            // front when there is one. For example, a movement created by U1 and
                            // edited by U2 shows '*U2'.
                            lsdati.UtenteVisualizza = lsdati.Utente;
                            if (!string.IsNullOrEmpty(lsdati.UtenteModifica)) lsdati.UtenteVisualizza = "*" + lsdati.UtenteModifica;

                            // First throws if the document type code is not in listaTipoDocumenti,
                            // so the list passed in must hold every TipoDocumento the query can
                            // return.
                            var tipo = listaTipoDocumenti.Where(dati => dati.Codice == tipodocumento).First();
                            lsdati.SottoTipoDocumento = tipo.Sottotipo;
                            lsdati.TipoDocumento = tipo.Codice;

                            string eviso = string.Empty;
                            // The evasion state is computed only for documents of sub-type 'S'.
                            // All other documents skip the evasion filter and pass it.
                            if (lsdati.SottoTipoDocumento == "S")
                            {
                                // eviso is 'T', 'P' or null (not evaded), as returned by
                                // CalcoloStatoOrdine.
                                eviso = CalcoloStatoOrdine(lsdati.Id, listaOrdini);

                                #region filtro su evasione
                                // An unknown or null filter value falls to default and keeps the
                                // document.
                                switch (TipoEvasioneFiltro)
                                {
                                    case "T":
                                    case "P":
                                        // seleziono solo i documenti evasi totalmente o parzialmente
                                        if (eviso != TipoEvasioneFiltro) swtrovato = false;
                                        break;
                                    case "N":
                                        // seleziono solo i documenti non evasi 
                                        if (eviso != null) swtrovato = false;
                                        break;
                                    default:
                                        break;
                                }

                                #endregion
                            }

                            // The number part of NumeroDocumento is extracted and cast to int for
                            // the range checks, which run here in memory rather than in SQL.
                            int appnumero = (int)VarieMagazzino.EstraiNumero(lsdati.NumeroDocumento);
                            // The lower bound is applied only when dalnumero is above 1, and the
                            // upper check compares with alnumero. For example, with the range 100
                            // to 120, a document numbered 125 is dropped and one numbered 110 is
                            // kept.
                            if (dalnumero > 1)
                            {
                                if (appnumero < dalnumero) swtrovato = false;
                            }
                            if (dalnumero < 999999999)
                            {
                                if (appnumero > alnumero) swtrovato = false;
                            }
                            // A null TipoDocumentoFiltro leaves the document type unfiltered.
                            if (TipoDocumentoFiltro != null && lsdati.TipoDocumento != TipoDocumentoFiltro) swtrovato = false;
                            if (swtrovato == true)
                            {
                                lsdati.TipoRichiesta = (string)result["TipoRichiesta"];
                                // The counterpart shown is the customer or supplier when the
                                // movement has one, otherwise the deposit. With neither,
                                // IdTipoRichiesta and Descrizione stay unset.
                                if (result["IdClifor"] != DBNull.Value)
                                {
                                    lsdati.IdTipoRichiesta = (int?)result["IdClifor"];
                                    lsdati.Descrizione = (string)result["DescrizioneClifor"];
                                }
                                else if (result["IdDeposito"] != DBNull.Value)
                                {
                                    lsdati.IdTipoRichiesta = (int?)result["IdDeposito"];
                                    lsdati.Descrizione = (string)result["DescrizioneDeposito"];
                                }

                                // The package count is stored as display text with bridator label.
                                if (result["NumeroColli"] != DBNull.Value) lsdati.NumeroColli = "Colli " + ((int)result["NumeroColli"]).ToString();
                                if (result["codicecollegato"] != DBNull.Value) lsdati.DepositoCollegato = (string)result["codicecollegato"];
                                if (result["TotaleDocumento"] != DBNull.Value) lsdati.TotaleDocumento = (decimal)result["TotaleDocumento"];
                                if (result["TotaleImponibile"] != DBNull.Value) lsdati.TotaleImponibile = (decimal)result["TotaleImponibile"];
                                if (result["TotaleImposta"] != DBNull.Value) lsdati.TotaleImposta = (decimal)result["TotaleImposta"];
                                if (result["Deposito"] != DBNull.Value) lsdati.Deposito = (string)result["Deposito"];
                                if (result["IdDestinazione"] != DBNull.Value) lsdati.IdDestinazione = (int?)result["IdDestinazione"];
                                if (result["RiferimentiDocumento"] != DBNull.Value) lsdati.RiferimentiDocumento = (string)result["RiferimentiDocumento"];
                                // saldo is null when the movement has no instalments in
                                // #appscadenze.
                                if (result["saldo"] != DBNull.Value) lsdati.SaldoPArtita = (decimal)result["saldo"];
                                // A customer or supplier document with no payment code takes its
                                // whole total as the open balance and replaces any saldo read
                                // above. For example, a total of 250.00 gives a balance of 250.00
                                // and a red background.
                                if (result["CodicePagamento"] == DBNull.Value && (lsdati.TipoRichiesta == "C" || lsdati.TipoRichiesta == "F"))
                                    lsdati.SaldoPArtita = lsdati.TotaleDocumento;
                                // A balance above zero is shown in red, and anything else is shown
                                // in black.
                                if (lsdati.SaldoPArtita > 0)
                                    lsdati.ColoreSaldoBack = Brushes.Red;
                                else
                                    lsdati.ColoreSaldoBack = Brushes.Black;


                                // StatoEvasione is blank for documents that are not sub-type 'S'.
                                // For 'S' documents, a null eviso reads as 'Non evaso'.
                                if (lsdati.SottoTipoDocumento != "S")
                                    lsdati.StatoEvasione = string.Empty;
                                else
                                {
                                    switch (eviso)
                                    {
                                        case "P":
                                            lsdati.StatoEvasione = "Ev. parziale";
                                            break;
                                        case "T":
                                            lsdati.StatoEvasione = "Ev. totale";
                                            break;
                                        default:
                                            lsdati.StatoEvasione = "Non evaso";
                                            break;
                                    }
                                }

                                // NumeroDocumentoDx is the third sort key in the final ordering.
                                lsdati.NumeroDocumentoDx = FunzioniStringhe.PadLeft(lsdati.NumeroDocumento, 20);

                                // When the movement has a destination, a line break first
                                // separates it from any existing references. Then the destination
                                // name and, if present, its locality and address are added to
                                // RiferimentiDocumento, each on its own line.
                                if (!FunzioniNumeriche.IsNullOrZero(lsdati.IdDestinazione))
                                {
                                    if (!string.IsNullOrEmpty(lsdati.RiferimentiDocumento)) lsdati.RiferimentiDocumento += System.Environment.NewLine;
                                    if (result["descrizionedestinazione"] != DBNull.Value)
                                    {
                                        lsdati.RiferimentiDocumento += "Destinazione " + (string)result["descrizionedestinazione"] + System.Environment.NewLine;
                                        if (result["LocalitaLegale"] != DBNull.Value) lsdati.RiferimentiDocumento += "             " + (string)result["LocalitaLegale"] + System.Environment.NewLine;
                                        if (result["IndirizzoDomicilio"] != DBNull.Value) lsdati.RiferimentiDocumento += "             " + (string)result["IndirizzoDomicilio"] + System.Environment.NewLine;
                                    }
                                }
                                data.Add(lsdati);
                            }
                            #endregion
                        }
                    }
                }

                // The rows are sorted in memory by date, then document code, then padded number.
                // The method returns this new collection, not the one filled above.
                var res = new ObservableCollection<ListaMovimentimagazzino>(data.OrderBy(o => o.DataDocumento).ThenBy(o => o.DocumentoMagazzino).ThenBy(o => o.NumeroDocumentoDx));
                return res;
            }
            #endregion
        }

        internal ObservableCollection<ListaMovimentimagazzino> LockMovimenti(ObservableCollection<ListaMovimentimagazzino> elencoMovimentiMagazzino)
        {
            // Reads the current locks for 'Movmag' and paints the lock colour of every movement in
            // the list whose Id matches a lock's IDRecord.
            ObservableCollection<locktabella> IsLocklist = Lock.IsLocked("Movmag");
            foreach (var item in IsLocklist)
            {
                // IDRecord is converted to int for the comparison, so it must hold a numeric id.
                // Locks on movements that are not in the list are ignored.
                var res = elencoMovimentiMagazzino.Where(dati => dati.Id == Convert.ToInt32(item.IDRecord)).FirstOrDefault();
                if (res != null)
                    res.ColoreLock = Brushes.Red;
            }
            // The same collection instance is returned, changed in place.
            return elencoMovimentiMagazzino;
        }

        /// <summary>
        /// Adds a named parameter to a DbCommand and turns null into DBNull.Value. ADO.NET sends
        /// SQL NULL only for DBNull, so this is what lets the 'is null' checks in the queries see a
        /// missing filter.
        /// </summary>
        private static void AggiungiParametro(DbCommand command, string nome, object valore)
        {
            DbParameter parametro = command.CreateParameter();
            parametro.ParameterName = nome;
            parametro.Value = valore ?? DBNull.Value;
            command.Parameters.Add(parametro);
        }

        /// <summary>
        /// Adds up the imputed and evaded quantities over all order rows of movement id. It returns
        /// 'T' when the two are equal, 'P' when they differ and some quantity was evaded, and null
        /// otherwise.
        /// </summary>
        private string CalcoloStatoOrdine(int id, ObservableCollection<ListaOrdini> listaOrdini)
        {
            #region
            
            string eviso = null;
            // The LINQ Sum over nullable decimals skips nulls and gives 0 when there are no rows,
            // so a movement with no order rows gets 0 and 0 and comes out as 'T'. For example, 10
            // imputed and 10 evaded gives 'T', 10 and 4 gives 'P', and 10 with nothing evaded
            // gives null.
            decimal? sumimputata = listaOrdini.Where(x => x.Id == id).Sum(x => x.QuantitaImputata);
            decimal? sumevasa = listaOrdini.Where(x => x.Id == id).Sum(x => x.Evaso);
            if (sumimputata == sumevasa) eviso = "T";
            if (sumimputata != sumevasa && !FunzioniNumeriche.IsNullOrZero(sumevasa)) eviso = "P";
            return eviso;
            #endregion
        }
        /// <summary>
        /// Every movement of the given document type within the date range is marked as having bridator
        /// signed copy. Both bounds are inclusive and compared with their time part.
        /// </summary>
        internal void DocumentiFirmati(Documentimagazzino firmatiDocumentoMagazzino, DateTime firmatiDallaData, DateTime firmatiAllaData)
        {
            using (LibreriaDBContext context = new LibreriaDBContext())
            {
                // The query runs when the foreach enumerates it. The flags set on the tracked
                // entities reach the database only through the save call on this same context.
                var collection = context.movimentimagazzino.Where(x => x.IdDocumentiMagazzino == firmatiDocumentoMagazzino.Id &&
                    x.DataDocumento >= firmatiDallaData && x.DataDocumento <= firmatiAllaData);
                foreach (var record in collection)
                {
                    record.swCopiaDocumentoFirmata = true;
                }
                GestioneDB.Salvadati(context);
            }
        }
    }
}
