/*
 * Reads accounting settings and master data: general options, VAT codes, customers and suppliers,
 * accounting reasons, their models and VAT sections. Data comes in through two routes. LINQ
 * queries copy entities with GestioneDB.CopiaProprieta, and hand-built SQL run on the context's
 * connection is read field by field from a data reader. The only write is in GetDgContabilita,
 * which inserts the settings row when it is missing. LeggiModelloCausale builds on GetModelloIva
 * and GetModelloConti, and both model readers can narrow account lines to a structure id. The
 * class has no fields, so calls share no state and can run in any order.
 */
using System;
using System.Data;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Data.Common;
using Microsoft.Data.SqlClient;
using Microsoft.EntityFrameworkCore;

using GestioneAnagrafica;
using GestioneAnagrafica.Model;
using LibreriaContabilita.Model;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;

namespace LibreriaContabilita.DataAccess
{
    /// <summary>
    /// Static read helpers for the bookkeeping screens. Each method opens bridator own LibreriaDBContext
    /// and returns model objects copied out of the entities, so nothing returned stays tracked by a
    /// context.
    /// </summary>
    public static class ArchiviProvider
    {
        /// <summary>
        /// Returns the single settings record, the row with Id 1, creating and saving it with
        /// built-in defaults the first time it is asked for. The returned Dgcontabilita is a copy
        /// that has no link to the context.
        /// </summary>
        public static Dgcontabilita GetDgContabilita()
        {
            Dgcontabilita d = new Dgcontabilita();
            dgcontabilita dg = null;
            // Holds the result of the save. Nothing below reads it, so a failed insert does not
            // stop the method from returning the defaults.
            var returnarray = false;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // Only Id 1 is ever looked up, so any other rows in dgcontabilita are ignored.
                dg = (from x in DNRoc.dgcontabilita
                      where x.Id == 1
                      select x).FirstOrDefault();

                // First run, or the row was deleted: a new row is built, added and saved inside
                // the same context, then copied out like a loaded one.
                if (dg == null)
                {
                    dg = new dgcontabilita();
                    dg.Id = 1;
                    dg.TipoInterrogazionePN = "PN";
                    dg.swIvaindeducibileCosto = false;
                    dg.CampoFocusPN = "CA";
                    dg.swContiBloccati = false;
                    dg.TipoTotaliRegistriIva = "P";
                    dg.swRiepilogoSezionali = false;
                    // These literals are the same values as the fallbacks below, so a new row and
                    // a patched old row end up alike.
                    dg.InteressiLiquidazioneTrimestrale = 1;
                    dg.ImportoMinimoVersamentoIva = 25.82M;
                    dg.DataRegistrazioneProposta = "S";
                    dg.QuadraturaRegistrazioneSbilanciata = "A";
                    dg.EsercizioDataRegistrazione = "S";
                    dg.PercentualeAccontoIva = 88;
                    dg.ImportoMinimoAccontoIva = 103.29M;
                    dg.TipoCalcoloRateiRisconti = "G";
                    DNRoc.dgcontabilita.Add(dg);
                    returnarray = GestioneDB.Salvadati(DNRoc);
                }
                // Copying happens inside the using block because dg belongs to this context. After
                // this point only the detached copy d is touched.
                GestioneDB.CopiaProprieta(dg, d);
            }
            // The fallbacks patch only the returned copy and are not written back, so a stored row
            // with blank fields keeps them in the database. For example, a stored
            // ImportoMinimoVersamentoIva of 0 comes back as 25.82 while the row still holds 0.
            if (string.IsNullOrEmpty(d.TipoInterrogazionePN))
                d.TipoInterrogazionePN = "PN";
            if (!d.swIvaindeducibileCosto.HasValue)
                d.swIvaindeducibileCosto = false;
            if (string.IsNullOrEmpty(d.CampoFocusPN))
                d.CampoFocusPN = "CA";
            if (!d.swContiBloccati.HasValue)
                d.swContiBloccati = false;
            if (string.IsNullOrEmpty(d.TipoTotaliRegistriIva))
                d.TipoTotaliRegistriIva = "P";
            if (!d.swRiepilogoSezionali.HasValue)
                d.swRiepilogoSezionali = false;
            // Numeric fields use IsNullOrZero rather than HasValue, so a stored zero is also
            // replaced. A stored PercentualeAccontoIva of 0 therefore always comes back as 88.
            if (FunzioniNumeriche.IsNullOrZero(d.InteressiLiquidazioneTrimestrale))
                d.InteressiLiquidazioneTrimestrale = 1;
            if (FunzioniNumeriche.IsNullOrZero(d.ImportoMinimoVersamentoIva))
                d.ImportoMinimoVersamentoIva = 25.82M;
            if (string.IsNullOrEmpty(d.DataRegistrazioneProposta))
                d.DataRegistrazioneProposta = "S";
            if (string.IsNullOrEmpty(d.QuadraturaRegistrazioneSbilanciata))
                d.QuadraturaRegistrazioneSbilanciata = "A";
            if (string.IsNullOrEmpty(d.EsercizioDataRegistrazione))
                d.EsercizioDataRegistrazione = "S";
            if (FunzioniNumeriche.IsNullOrZero(d.PercentualeAccontoIva))
                d.PercentualeAccontoIva = 88;
            if (FunzioniNumeriche.IsNullOrZero(d.ImportoMinimoAccontoIva))
                d.ImportoMinimoAccontoIva = 103.29M;
            if (string.IsNullOrEmpty(d.TipoCalcoloRateiRisconti))
                d.TipoCalcoloRateiRisconti = "G";
            return d;
        }

        /// <summary>
        /// Loads every VAT code as a detached model. There is no sort, so items keep the order the
        /// database returns them in.
        /// </summary>
        public static ObservableCollection<Codiciiva> GetCodiciIva()
        {
            ObservableCollection<Codiciiva> done = new ObservableCollection<Codiciiva>();
            done.Clear();
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // Enumerating the DbSet runs the query, and each entity is copied into a new
                // Codiciiva while the context is still open.
                foreach (codiciiva c in DNRoc.codiciiva)
                {
                    Codiciiva mem = new Codiciiva();
                    GestioneDB.CopiaProprieta(c, mem);
                    done.Add(mem);
                }
            }
            return done;
        }
        /// <summary>
        /// Looks up one VAT code with a parameterised raw query. It returns null for a null or
        /// empty code, but returns an empty Codiciiva, not null, when no row matches. Callers
        /// therefore have to check a field such as Codice to tell a miss apart.
        /// </summary>
        public static Codiciiva GetCodiciIva(string codice)
        {
            Codiciiva done = new Codiciiva();
            if (string.IsNullOrEmpty(codice))
                return null;
            // The column list must keep every name read below. Reading a column that is not
            // selected makes the reader throw IndexOutOfRangeException.
            string sql = string.Format("SELECT Codice, Descrizione, Aliquota, ArticoloEsenzione, IvaIndetraibile, CostoIndetraibile,NumeroContropartita, Ventilazione, CalcoloProRata, AutofatturaReverseCharge," +
                "TipoOperazione, ");
            sql += "TipoIntrastat, PlafondAcquisti, PlafondVendite, ComunicazioneDatiIvaVendite, ComunicazioneDatiIvaAcquisti, RimborsoCreditoTrimestrale, AgenziaViaggi, BeniUsati, PercentualeBeniUsati, AgricolturaCompensazione, ";
            sql += "AgricolturaIvaTeorica, Precaricato,DescrizioneStampa, OrdineGestioneCorrispettivi, swCorrispettiviVentilazione, swCalcoloRitenuta, RepartoRegistratoreCassa, Natura, swContributoCassa, RiferimentoNormativo ";
            sql += "FROM codiciiva ";
            // The code is passed as a parameter instead of being put into the text, so quotes in
            // it cannot change the statement.
            sql += "where Codice = @codiva ";
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // The command is created on the context's own connection. Creating it does not
                // open that connection, so OpenConnection must come before ExecuteReader or the
                // reader throws.
                using (var cmd = DNRoc.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    SqlParameter p01 = new SqlParameter();
                    p01.ParameterName = "@codiva";
                    p01.Value = codice;
                    p01.DbType = DbType.String;
                    p01.Direction = ParameterDirection.Input;
                    cmd.Parameters.Add(p01);
                    // The connection is opened through the context rather than directly, so the
                    // context's disposal at the end of the using closes it.
                    DNRoc.Database.OpenConnection();
                    using (var r = cmd.ExecuteReader())
                    {
                        while (r.Read())
                        {
                            // Codice and Descrizione are cast without a DBNull check. A null in
                            // either column throws InvalidCastException. Every other column keeps
                            // bridator property default when null.
                            done.Codice = (string)r["Codice"];
                            done.Descrizione = (string)r["Descrizione"];
                            // Each cast unboxes the value, so the .NET type must match the
                            // column's SQL type exactly. Aliquota must be decimal, and the byte?
                            // casts need tinyint columns. A type change in the table makes the
                            // matching cast throw InvalidCastException.
                            if (r["Aliquota"] != DBNull.Value)
                                done.Aliquota = (decimal?)r["Aliquota"];
                            if (r["ArticoloEsenzione"] != DBNull.Value)
                                done.ArticoloEsenzione = (string)r["ArticoloEsenzione"];
                            if (r["IvaIndetraibile"] != DBNull.Value)
                                done.IvaIndetraibile = (decimal?)r["IvaIndetraibile"];
                            if (r["CostoIndetraibile"] != DBNull.Value)
                                done.CostoIndetraibile = (decimal?)r["CostoIndetraibile"];
                            if (r["NumeroContropartita"] != DBNull.Value)
                                done.NumeroContropartita = (int?)r["NumeroContropartita"];
                            if (r["Ventilazione"] != DBNull.Value)
                                done.Ventilazione = (bool)r["Ventilazione"];
                            if (r["CalcoloProRata"] != DBNull.Value)
                                done.CalcoloProRata = (bool)r["CalcoloProRata"];
                            if (r["AutofatturaReverseCharge"] != DBNull.Value)
                                done.AutofatturaReverseCharge = (bool)r["AutofatturaReverseCharge"];
                            if (r["TipoOperazione"] != DBNull.Value)
                                done.TipoOperazione = (byte?)r["TipoOperazione"];
                            if (r["TipoIntrastat"] != DBNull.Value)
                                done.TipoIntrastat = (string)r["TipoIntrastat"];
                            if (r["PlafondAcquisti"] != DBNull.Value)
                                done.PlafondAcquisti = (byte?)r["PlafondAcquisti"];
                            if (r["PlafondVendite"] != DBNull.Value)
                                done.PlafondVendite = (byte?)r["PlafondVendite"];
                            if (r["ComunicazioneDatiIvaVendite"] != DBNull.Value)
                                done.ComunicazioneDatiIvaVendite = (byte?)r["ComunicazioneDatiIvaVendite"];
                            if (r["ComunicazioneDatiIvaAcquisti"] != DBNull.Value)
                                done.ComunicazioneDatiIvaAcquisti = (byte?)r["ComunicazioneDatiIvaAcquisti"];
                            if (r["RimborsoCreditoTrimestrale"] != DBNull.Value)
                                done.RimborsoCreditoTrimestrale = (byte?)r["RimborsoCreditoTrimestrale"];
                            if (r["AgenziaViaggi"] != DBNull.Value)
                                done.AgenziaViaggi = (string)r["AgenziaViaggi"];
                            if (r["BeniUsati"] != DBNull.Value)
                                done.BeniUsati = (string)r["BeniUsati"];
                            if (r["PercentualeBeniUsati"] != DBNull.Value)
                                done.PercentualeBeniUsati = (byte?)r["PercentualeBeniUsati"];
                            if (r["AgricolturaCompensazione"] != DBNull.Value)
                                done.AgricolturaCompensazione = (decimal?)r["AgricolturaCompensazione"];
                            if (r["AgricolturaIvaTeorica"] != DBNull.Value)
                                done.AgricolturaIvaTeorica = (bool?)r["AgricolturaIvaTeorica"];
                            if (r["Precaricato"] != DBNull.Value)
                                done.Precaricato = (bool?)r["Precaricato"];
                            if (r["DescrizioneStampa"] != DBNull.Value)
                                done.DescrizioneStampa = (string)r["DescrizioneStampa"];
                            if (r["OrdineGestioneCorrispettivi"] != DBNull.Value)
                                done.OrdineGestioneCorrispettivi = (short?)r["OrdineGestioneCorrispettivi"];
                            if (r["swCorrispettiviVentilazione"] != DBNull.Value)
                                done.swCorrispettiviVentilazione = (bool?)r["swCorrispettiviVentilazione"];
                            if (r["swCalcoloRitenuta"] != DBNull.Value)
                                done.swCalcoloRitenuta = (bool?)r["swCalcoloRitenuta"];
                            if (r["RepartoRegistratoreCassa"] != DBNull.Value)
                                done.RepartoRegistratoreCassa = (int?)r["RepartoRegistratoreCassa"];
                            if (r["Natura"] != DBNull.Value)
                                done.Natura = (string)r["Natura"];
                            if (r["swContributoCassa"] != DBNull.Value)
                                done.swContributoCassa = (bool?)r["swContributoCassa"];
                            if (r["RiferimentoNormativo"] != DBNull.Value)
                                done.RiferimentoNormativo = (string)r["RiferimentoNormativo"];
                            // Only the first row is used. If several rows shared the same Codice,
                            // the rest would be ignored.
                            break;
                        }
                    }
                }
            }
            return done;
        }

        /// <summary>
        /// Loads all customers and suppliers joined to their registry data, payment terms and the
        /// description of their legal-address municipality. The result is sorted by RagionprineVane.
        /// </summary>
        public static ObservableCollection<ClientiFornitori> GetClientiFornitori(int idpdc)
        {
            // The rows are collected here in reader order and then re-sorted into a new collection
            // at the end.
            ObservableCollection<ClientiFornitori> done = new ObservableCollection<ClientiFornitori>();
            // Every fragment of the select list ends with a comma, so the municipality description
            // has to stay the last column, the one without a trailing comma, for the SQL to be
            // valid.
            string sql = string.Format("SELECT clifor.Id, clifor.IdAnagrafica, clifor.Codice, clifor.IdSettoreAttivita, clifor.TipoBlackList, " +
                "clifor.Zona, clifor.swSchedaRiepilogativa, clifor.swStampaCodiceCatalogo, clifor.DataFineUtilizzo, clifor.GiornoSettimanaChiusura, clifor.GiornoSettimanaChiusura02, clifor.swRaggruppamentoEffetti, ");
            sql += "clifor.IndirizzoEmailInvioDocumenti, clifor.IdClienteContabilizzazioneFatture, clifor.swInvioDocumentiPdf, clifor.swRichiestaInformazioniPA, ";
            sql += "anagrafica.RagionprineVane, anagrafica.CodiceFiscale, anagrafica.PartitaIva, anagrafica.DescrizioneInterna, anagrafica.FECodiceUfficioPA, ";
            sql += "anagrafica.RicercaBreve, anagrafica.NumeroTelefono1, ";
            sql += "anagrafica.TipologiaIndirizzoLegale, anagrafica.IndirizzoLegale,anagrafica.NumeroCivicoLegale, anagrafica.ComuneLegale, ";
            sql += "tipipagamenti.Codice as CondizionePagamento, tipipagamenti.Descrizione as descritippag, ";
            // With idpdc 0 the three cost-centre subqueries and the @idpdc parameter are both left
            // out. The reader then guards the same three columns with the same test, because they
            // do not exist in that result.
            if (idpdc != 0)
            {
                // Each scalar subquery looks up the swCentroCosto flag of the account linked to
                // the customer's activity sector for one role: C for customer, F for supplier, S
                // for partner. SQL Server raises an error if a subquery finds more than one row,
                // so each sector, role and structure may map to at most one account.
                sql += "(select pianoconti.swCentroCosto from pianoconti ";
                sql += "inner join SettoriAttivitaConti on SettoriAttivitaConti.Conto = pianoconti.Id ";
                sql += "inner join settoriattivita on settoriattivita.Id = SettoriAttivitaConti.IdSettore ";
                sql += "where settoriattivita.Id = clifor.IdSettoreAttivita and SettoriAttivitaConti.Tipo = 'C' and SettoriAttivitaConti.IdStruttura = @idpdc ";
                sql += "and pianoconti.ClienteFornitore = 'C') as swCentroCostocli, ";
                sql += "(select pianoconti.swCentroCosto from pianoconti ";
                sql += "inner join SettoriAttivitaConti on SettoriAttivitaConti.Conto = pianoconti.Id ";
                sql += "inner join settoriattivita on settoriattivita.Id = SettoriAttivitaConti.IdSettore ";
                sql += "where settoriattivita.Id = clifor.IdSettoreAttivita and SettoriAttivitaConti.Tipo = 'F' and SettoriAttivitaConti.IdStruttura = @idpdc ";
                sql += "and pianoconti.ClienteFornitore = 'F') as swCentroCostofor, ";
                sql += "(select pianoconti.swCentroCosto from pianoconti ";
                sql += "inner join SettoriAttivitaConti on SettoriAttivitaConti.Conto = pianoconti.Id ";
                sql += "inner join settoriattivita on settoriattivita.Id = SettoriAttivitaConti.IdSettore ";
                sql += "where settoriattivita.Id = clifor.IdSettoreAttivita and SettoriAttivitaConti.Tipo = 'S' and SettoriAttivitaConti.IdStruttura = @idpdc ";
                sql += "and pianoconti.ClienteFornitore = 'S') as swCentroCostosoc, ";
            }
            // The municipality table is read from another database on the same server by bridator
            // three-part name. That database must be reachable with the same connection.
            sql += "ZENRELOR_Files.dbo.comuni.Descrizione as descrizionecomune ";
            // The inner join to anagrafica drops any clifor row without a registry record. The
            // left joins keep customers that have no payment terms or no municipality match, and
            // those columns then come back as DBNull.
            sql += "FROM clifor ";
            sql += "INNER JOIN anagrafica ON anagrafica.ID = clifor.IdAnagrafica ";
            sql += "LEFT OUTER JOIN tipipagamenti ON tipipagamenti.Codice = clifor.CondizionePagamento ";
            sql += "left outer join ZENRELOR_Files.dbo.comuni on zenrelor_files.dbo.comuni.CodiceCatastale = anagrafica.ComuneLegale ";
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                using (var cmd = DNRoc.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    // The parameter is added only when the SQL text uses it. The test here has to
                    // stay the same as the one that builds the text.
                    if (idpdc != 0)
                    {
                        SqlParameter p00 = new SqlParameter();
                        p00.ParameterName = "@idpdc";
                        p00.Value = idpdc;
                        p00.DbType = DbType.Int32;
                        p00.Direction = ParameterDirection.Input;
                        cmd.Parameters.Add(p00);
                    }
                    DNRoc.Database.OpenConnection();
                    using (var r = cmd.ExecuteReader())
                    {
                        while (r.Read())
                        {
                            var mem = new ClientiFornitori();
                            // Id, IdAnagrafica and Codice are read without a DBNull check, so the
                            // query relies on these columns never being null.
                            mem.Id = (int)r["Id"];
                            mem.IdAnagrafica = (int)r["IdAnagrafica"];
                            mem.Codice = (int)r["Codice"];
                            if (r["IdSettoreAttivita"] != DBNull.Value)
                                mem.IdSettoreAttivita = (int?)(short?)r["IdSettoreAttivita"];
                            if (r["TipoBlackList"] != DBNull.Value)
                                mem.TipoBlackList = (string)r["TipoBlackList"];
                            if (r["Zona"] != DBNull.Value)
                                mem.Zona = (string)r["Zona"];
                            if (r["swSchedaRiepilogativa"] != DBNull.Value)
                                mem.swSchedaRiepilogativa = (bool?)r["swSchedaRiepilogativa"];
                            if (r["swStampaCodiceCatalogo"] != DBNull.Value)
                                mem.swStampaCodiceCatalogo = (bool?)r["swStampaCodiceCatalogo"];
                            if (r["DataFineUtilizzo"] != DBNull.Value)
                                mem.DataFineUtilizzo = (DateTime?)r["DataFineUtilizzo"];
                            if (r["GiornoSettimanaChiusura"] != DBNull.Value)
                                mem.GiornoSettimanaChiusura = (int?)r["GiornoSettimanaChiusura"];
                            // The column GiornoSettimanaChiusura02 is copied into the model
                            // property GiornoSettimanaChiusura2.
                            if (r["GiornoSettimanaChiusura02"] != DBNull.Value)
                                mem.GiornoSettimanaChiusura2 = (int?)r["GiornoSettimanaChiusura02"];
                            mem.RagionprineVane = (string)r["RagionprineVane"];
                            if (r["CodiceFiscale"] != DBNull.Value)
                                mem.CodiceFiscale = (string)r["CodiceFiscale"];
                            if (r["PartitaIva"] != DBNull.Value)
                                mem.PartitaIva = (string)r["PartitaIva"];
                            // When there is no internal description, the company name is used
                            // instead, so DescrizioneInterna is never left unset for a row that
                            // was read.
                            if (r["DescrizioneInterna"] != DBNull.Value)
                                mem.DescrizioneInterna = (string)r["DescrizioneInterna"];
                            else
                                mem.DescrizioneInterna = (string)r["RagionprineVane"];
                            if (r["RicercaBreve"] != DBNull.Value)
                                mem.RicercaBreve = (string)r["RicercaBreve"];
                            // The payment code and its description are joined with a space. A code
                            // A1 described as Cash becomes "A1 Cash".
                            if (r["CondizionePagamento"] != DBNull.Value)
                                mem.CondizionePagamento = (string)r["CondizionePagamento"] + " " + (string)r["descritippag"];
                            if (r["NumeroTelefono1"] != DBNull.Value)
                                mem.Telefono = (string)r["NumeroTelefono1"];
                            if (r["swRaggruppamentoEffetti"] != DBNull.Value)
                                mem.swRaggruppamentoEffetti = (bool?)r["swRaggruppamentoEffetti"];
                            if (r["IndirizzoEmailInvioDocumenti"] != DBNull.Value)
                                mem.IndirizzoEmailInvioDocumenti = (string)r["IndirizzoEmailInvioDocumenti"];
                            if (r["IdClienteContabilizzazioneFatture"] != DBNull.Value)
                                mem.IdClienteContabilizzazioneFatture = (int?)r["IdClienteContabilizzazioneFatture"];
                            if (r["swInvioDocumentiPdf"] != DBNull.Value)
                                mem.swInvioDocumentiPdf = (bool?)r["swInvioDocumentiPdf"];
                            if (r["FECodiceUfficioPA"] != DBNull.Value)
                                mem.FECodiceUfficioPA = (string)r["FECodiceUfficioPA"];
                            if (r["swRichiestaInformazioniPA"] != DBNull.Value)
                                mem.swRichiestaInformazioniPA = (bool?)r["swRichiestaInformazioniPA"];
                            // Same condition as when the SQL was built. Reading these columns when
                            // idpdc is 0 would throw because they were never selected.
                            if (idpdc != 0)
                            {
                                if (r["swCentroCostocli"] != DBNull.Value)
                                    mem.swCentroCostoCliente = (bool)r["swCentroCostocli"];
                                if (r["swCentroCostofor"] != DBNull.Value)
                                    mem.swCentroCostoFornitore = (bool)r["swCentroCostofor"];
                                if (r["swCentroCostosoc"] != DBNull.Value)
                                    mem.swCentroCostoSocio = (bool)r["swCentroCostosoc"];
                            }
                            // Composizione dell'indirizzo
                            int? tipo = null;
                            string indirizzo = string.Empty;
                            string civico = string.Empty;
                            // Missing parts reach IndirizzoComuneCompleto as a null type or empty
                            // strings rather than DBNull, so it always receives plain .NET values.
                            if (r["TipologiaIndirizzoLegale"] != DBNull.Value)
                                tipo = (int?)r["TipologiaIndirizzoLegale"];
                            if (r["IndirizzoLegale"] != DBNull.Value)
                                indirizzo = (string)r["IndirizzoLegale"];
                            if (r["NumeroCivicoLegale"] != DBNull.Value)
                                civico = (string)r["NumeroCivicoLegale"];
                            mem.Indirizzo = GestioneAnagrafica.Varie.IndirizzoComuneCompleto(tipo, indirizzo, civico);
                            // Localita is set only when both the municipality code and bridator
                            // looked-up description are present. Otherwise it keeps bridator default.
                            if (r["ComuneLegale"] != DBNull.Value)
                            {
                                string l;
                                l = (string)r["ComuneLegale"];
                                if (r["descrizionecomune"] != DBNull.Value)
                                    mem.Localita = (string)r["descrizionecomune"];
                            }
                            done.Add(mem);
                        }
                    }
                }
            }
            // Sorting happens in memory after the reader is closed. OrderBy is stable, so
            // customers with the same RagionprineVane keep their reader order.
            var ok = new ObservableCollection<ClientiFornitori>(done.OrderBy(x => x.RagionprineVane));
            return ok;
        }

        /// <summary>
        /// Loads accounting reasons together with the type, VAT register and update flags of their
        /// model. Because this is an inner join, a reason whose model is missing is left out. When
        /// swvuoto is true, an empty Causalicontabili is added so a selector can offer a blank
        /// choice. Bridator Descrizione is null, and the default string ordering puts null first, so it
        /// stays at the top after the sort by Descrizione.
        /// </summary>
        public static ObservableCollection<Causalicontabili> GetCausali(bool swvuoto = false)
        {
            // The blank entry, when it is wanted, is added before loading so it is in the list
            // that gets sorted.
            ObservableCollection<Causalicontabili> done = new ObservableCollection<Causalicontabili>();

            Causalicontabili causale = new Causalicontabili();
            if (swvuoto)
                done.Add(causale);

            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // The join and projection run in the database, and ToList materialises them before
                // the loop. The loop then only copies values and makes no further queries.
                var mylist = DNRoc.causalicontabili
                    .Join(DNRoc.modellicontabili,
                    Tcau => Tcau.IdModellicontabili,
                    modello => modello.Id,
                    (Tcau, modello) => new { Cau=Tcau, modello.TipoModello, modello.RegistroIVA, modello.AggiornamentoPco, modello.AggiornamentoIva }).ToList();
                foreach (var c in mylist)
                {
                    // A fresh instance is needed for each row. Reusing causale would overwrite the
                    // blank entry already added to done.
                    causale = new Causalicontabili();
                    GestioneDB.CopiaProprieta(c.Cau, causale);
                    // The four model fields are not part of the reason entity, so they are set
                    // after CopiaProprieta and are not overwritten by it.
                    causale.TipoCausale = (string)c.TipoModello;
                    causale.RegistroIVA = (string)c.RegistroIVA;
                    causale.AggiornamentoPco = (string)c.AggiornamentoPco;
                    causale.AggiornamentoIva = (string)c.AggiornamentoIva;
                    done.Add(causale);
                }
            }
            var ok = new ObservableCollection<Causalicontabili>(done.OrderBy(o => o.Descrizione));
            return ok;
        }

        /// <summary>
        /// Reads one model by id with bridator VAT lines and account lines. First() throws when the id
        /// does not exist. If idstruttura is null or zero, all account lines are returned.
        /// </summary>
        public static Modellicontabili LeggiModelloCausale(int id, int? idstruttura)
        {
            // The model is copied inside the using, but GetModelloIva and GetModelloConti each
            // open their own context, so up to three contexts are open at once here.
            Modellicontabili done = new Modellicontabili();
            modellicontabili m = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // The lines are loaded by the same id. The id has already been proved to exist by
                // First(), which throws before either helper runs when no model matches.
                m = (from x in DNRoc.modellicontabili
                     where x.Id == id
                     select x).First();
                GestioneDB.CopiaProprieta(m, done);
                done.ListaIva = ArchiviProvider.GetModelloIva(id);
                done.ListaConti = ArchiviProvider.GetModelloConti(id);
            }
            // GetModelloConti turns every null IdPianoConti into 0, so the null count below is 0
            // and struttura becomes idstruttura. Only lines for that structure survive. With
            // idstruttura 3, lines with IdPianoConti 3 are kept and lines with 0 or 5 are dropped.
            if (!FunzioniNumeriche.IsNullOrZero(idstruttura))
            {
                int? struttura = null;
                // The current lines are copied into a separate collection first, because
                // ListaConti is replaced by the filtered result built from that copy.
                var contilock = new ObservableCollection<Modellicontabiliconti>(done.ListaConti);
                if (done.ListaConti.Where(x => x.IdPianoConti == null).Count() == 0)
                    struttura = idstruttura;
                done.ListaConti = new ObservableCollection<Modellicontabiliconti>(
                    from x in contilock
                    where x.IdPianoConti == struttura
                    select x
                    );
            }
            return done;
        }

        /// <summary>
        /// Returns a model's VAT lines as detached copies sorted by CodiceIva. A model with no VAT
        /// lines gives an empty collection.
        /// </summary>
        internal static ObservableCollection<Modellicontabiliiva> GetModelloIva(int idmodello)
        {
            ObservableCollection<Modellicontabiliiva> done = new ObservableCollection<Modellicontabiliiva>();
            Modellicontabiliiva iva = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (modellicontabiliiva tiva in DNRoc.modellicontabiliiva.Where(a => a.IdModellicontabili == idmodello))
                {
                    iva = new Modellicontabiliiva();
                    GestioneDB.CopiaProprieta(tiva, iva);
                    done.Add(iva);
                }
            }
            var ok = new ObservableCollection<Modellicontabiliiva>(done.OrderBy(o => o.CodiceIva));
            return ok;
        }

        /// <summary>
        /// Returns a model's account lines as detached copies in database order. A null
        /// IdPianoConti is stored as 0 in the copy, so callers never see null there.
        /// </summary>
        internal static ObservableCollection<Modellicontabiliconti> GetModelloConti(int idmodello)
        {
            ObservableCollection<Modellicontabiliconti> done = new ObservableCollection<Modellicontabiliconti>();
            Modellicontabiliconti conti = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                foreach (modellicontabiliconti tconti in DNRoc.modellicontabiliconti.Where(a => a.IdModellocontabili == idmodello))
                {
                    conti = new Modellicontabiliconti();
                    GestioneDB.CopiaProprieta(tconti, conti);
                    if (conti.IdPianoConti == null)
                        conti.IdPianoConti = 0;
                    done.Add(conti);
                }
            }
            return done;
        }

        /// <summary>
        /// Finds a VAT section by register and section number. When nothing matches it returns an
        /// empty Sezionaliiva, never null, and if several rows match, FirstOrDefault takes the
        /// first one.
        /// </summary>
        public static Sezionaliiva GetSezionaleIva(string registro, int sezionale)
        {
            Sezionaliiva done = new Sezionaliiva();
            sezionaliiva iva = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                iva = DNRoc.sezionaliiva
                    .Where(x => x.RegistroIVA == registro && x.Sezionale == sezionale).FirstOrDefault();
                if (iva != null)
                    GestioneDB.CopiaProprieta(iva, done);
            }
            return done;
        }

        /// <summary>
        /// Reads one reason with bridator model's fields. It returns an empty Causalicontabili when the
        /// id does not exist or the reason has no matching model.
        /// </summary>
        public static Causalicontabili GetCausaleContabile(int idcausale)
        {
            Causalicontabili done = new Causalicontabili();
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // The filter on the reason id is applied after the join, inside the same query, so
                // only one reason and its model are fetched from the database.
                var mylist = DNRoc.causalicontabili
                    .Join(DNRoc.modellicontabili,
                    Tcau => Tcau.IdModellicontabili,
                    modello => modello.Id,
                    (Tcau, modello) => new { Tcau, modello })
                    .Where(h => h.Tcau.Id == idcausale)
                    .Select(h => new { h.Tcau, h.modello.TipoModello, h.modello.RegistroIVA, h.modello.AggiornamentoPco, h.modello.AggiornamentoIva }).ToList();
                foreach (var c in mylist)
                {
                    done = new Causalicontabili();
                    GestioneDB.CopiaProprieta(c.Tcau, done);
                    done.TipoCausale = (string)c.TipoModello;
                    done.RegistroIVA = (string)c.RegistroIVA;
                    done.AggiornamentoPco = (string)c.AggiornamentoPco;
                    done.AggiornamentoIva = (string)c.AggiornamentoIva;
                    // Only the first match is copied. Since the filter is on the reason's Id, a
                    // second row would only come from several models sharing one id.
                    break;
                }
            }
            return done;
        }

        /// <summary>
        /// Does the same lookup as GetSezionaleIva, but takes the section number first and the
        /// register second. Swapping the arguments at a call site does not compile, because the
        /// types differ.
        /// </summary>
        public static Sezionaliiva GetSezionaleContabile(int sezionale, string registroiva)
        {
            Sezionaliiva done = new Sezionaliiva();
            sezionaliiva iva = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                iva = DNRoc.sezionaliiva
                    .Where(x => x.RegistroIVA == registroiva && x.Sezionale == sezionale).FirstOrDefault();
                if (iva != null)
                    GestioneDB.CopiaProprieta(iva, done);
            }
            return done;
        }

        /// <summary>
        /// Loads every model with bridator account and VAT lines in a single query. The result is
        /// handled as dynamic, so property names such as mc, conti and iva are resolved only at run
        /// time and a rename is not caught by the compiler. Unlike GetModelloConti, a null
        /// IdPianoConti is copied as null here.
        /// </summary>
        public static ObservableCollection<Modellicontabili> LeggiModelliCausali(int? idstruttura)
        {
            ObservableCollection<Modellicontabili> done = new ObservableCollection<Modellicontabili>();
            Modellicontabili modello = null;
            Modellicontabiliconti conti = null;
            Modellicontabiliiva iva = null;
            dynamic mylist = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                // Each model's account and VAT lines are loaded by sub-selects inside one
                // projection. The entities are copied while the context is still open.
                mylist = DNRoc.modellicontabili.Select(mc => new
                {
                    mc,
                    conti = DNRoc.modellicontabiliconti.Where(Tconti => Tconti.IdModellocontabili == mc.Id).ToList(),
                    iva = DNRoc.modellicontabiliiva.Where(Tiva => Tiva.IdModellicontabili == mc.Id).ToList(),
                }).ToList();
                // Each element is dynamic, so m.mc, m.conti and m.iva are looked up by name at run
                // time. The foreach variable types modellicontabiliconti and modellicontabiliiva
                // are checked by a run-time cast.
                foreach (dynamic m in mylist)
                {
                    modello = new Modellicontabili();
                    GestioneDB.CopiaProprieta(m.mc, modello);
                    modello.ListaConti = new ObservableCollection<Modellicontabiliconti>();
                    foreach (modellicontabiliconti c in m.conti)
                    {
                        conti = new Modellicontabiliconti();
                        GestioneDB.CopiaProprieta(c, conti);
                        modello.ListaConti.Add(conti);
                    }
                    modello.ListaIva = new ObservableCollection<Modellicontabiliiva>();
                    foreach (modellicontabiliiva t in m.iva)
                    {
                        iva = new Modellicontabiliiva();
                        GestioneDB.CopiaProprieta(t, iva);
                        modello.ListaIva.Add(iva);
                    }
                    done.Add(modello);
                }
            }
            if (!FunzioniNumeriche.IsNullOrZero(idstruttura))
            {
                int? struttura = null;
                // Snapshot of the loaded models. done is then rebuilt from it, and every model is
                // added back after its ListaConti is filtered in place.
                var somecontilock = new ObservableCollection<Modellicontabili>(done);
                done = new ObservableCollection<Modellicontabili>(); // ripulisce
                foreach (Modellicontabili somemodellolocked in somecontilock)
                {
                    // struttura is reset for every model so that one model's choice does not carry
                    // over to the next.
                    struttura = null;
                    if (somemodellolocked.ListaConti.Where(x => x.IdPianoConti == null).Count() == 0)
                        struttura = idstruttura;
                    somemodellolocked.ListaConti = new ObservableCollection<Modellicontabiliconti>(
                        from x in somemodellolocked.ListaConti
                        where x.IdPianoConti == struttura
                        select x
                        );
                    done.Add(somemodellolocked);
                }
            }
            return done;
        }

        /// <summary>
        /// Returns the first VAT section with RegistroIVA "C" and TipoSezionaleCorrispettivi "V".
        /// If there is none, it returns an empty Sezionaliiva rather than null.
        /// </summary>
        public static Sezionaliiva GetSezionaleIvaVentilazione()
        {
            Sezionaliiva done = new Sezionaliiva();
            sezionaliiva sez = null;
            using (var DNRoc = new Libreria.DataContext.LibreriaDBContext())
            {
                sez = DNRoc.sezionaliiva
                    .Where(x => x.RegistroIVA == "C" && x.TipoSezionaleCorrispettivi == "V").FirstOrDefault();
                if (sez != null)
                    GestioneDB.CopiaProprieta(sez, done);
            }
            return done;
        }
    }
}
