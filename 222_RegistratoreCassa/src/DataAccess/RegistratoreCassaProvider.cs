/*
 * Reads and writes cash-register settings, copying database entities into view-model objects held
 * in ObservableCollection lists for binding and writing edits back by looking each row up again by
 * Id or code. VAT-to-register and structure-department mappings are stored as tabellaparametri
 * rows whose Codice is built from the register serial plus codes, so the RTIVA and RTREPSTR
 * readers return what the matching Aggiorna overloads write. Receipt records and the receipt
 * holder's name are read with hand-built SQL on the context's own connection. Email templates are
 * brought in line with a web service into the local formule table, then decoded from Base64 on
 * request.
 */
using GestioneAnagrafica.DataAccess;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using LibreriaWS;
using WSAttivazioni = LibreriaWS.WSAttivazioni;
using Microsoft.EntityFrameworkCore;
using RegistratoreCassa.Model;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Windows;
using System.Xml.Linq;

namespace RegistratoreCassa.DataAccess
{
    /// <summary>
    /// Data access for cash-register settings. Every method opens bridator own short-lived context, so
    /// nothing is tracked between calls and each call sees the database as it stands.
    /// </summary>
    public class RegistratoreCassaProvider
    {
        public RegistratoreCassaProvider() { }

        private void CaricaDati()
        { }

        /// <summary>
        /// Returns only the stampantiruoli rows whose Tipo is "SCONTRINO". Each entity is copied
        /// into a new Stampantiruoli with GestioneDB.CopiaProprieta, so later edits to the returned
        /// objects do not touch the disposed context.
        /// </summary>
        internal ObservableCollection<Stampantiruoli> LeggiRegistratoreCassa()
        {
            ObservableCollection<Stampantiruoli> listaRegistratoriCassa = new ObservableCollection<Stampantiruoli>();
            Stampantiruoli registratoreCassa;
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.stampantiruoli item in dBContext.stampantiruoli.Where(x => x.Tipo == "SCONTRINO"))
                {
                    registratoreCassa = new Stampantiruoli();
                    GestioneDB.CopiaProprieta(item, registratoreCassa);
                    listaRegistratoriCassa.Add(registratoreCassa);
                }
            }
            return listaRegistratoriCassa;
        }

        /// <summary>
        /// Saves each printer in turn through AggiornaStampante, each with its own context and
        /// SaveChanges. If one fails, the printers before it stay saved.
        /// </summary>
        internal void AggiornaStampanti(ObservableCollection<Stampantiruoli> listaRegistratoriCassa)
        {
            foreach (Stampantiruoli item in listaRegistratoriCassa)
            {
                AggiornaStampante(item);
            }
        }

        /// <summary>
        /// Writes back only the RT fields listed below, so other columns of the row keep their
        /// stored values. First throws when no row has this Id.
        /// </summary>
        internal void AggiornaStampante(Stampantiruoli stampantiruoli)
        {
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                Libreria.Model.stampantiruoli stampantiRuoli = dBContext.stampantiruoli.First(x => x.Id == stampantiruoli.Id);
                stampantiRuoli.RTModello = stampantiruoli.RTModello;
                stampantiRuoli.RTStampaQuantita = stampantiruoli.RTStampaQuantita;
                stampantiRuoli.RTXml70 = stampantiruoli.RTXml70;
                stampantiRuoli.RTNumeroCopie = stampantiruoli.RTNumeroCopie;
                stampantiRuoli.RTArrotondamento = stampantiruoli.RTArrotondamento;

                stampantiRuoli.RTMatricola = stampantiruoli.RTMatricola;
                stampantiRuoli.RTswRidotto = stampantiruoli.RTswRidotto;
                stampantiRuoli.RTswPausaCopiaInterna = stampantiruoli.RTswPausaCopiaInterna;
                stampantiRuoli.RTswNativo = stampantiruoli.RTswNativo;

                dBContext.SaveChanges();
            }
        }

        /// <summary>
        /// Loads every VAT code, unfiltered and in the order the database returns them.
        /// </summary>
        internal ObservableCollection<Codiciiva> LeggiCodicIVA()
        {
            ObservableCollection<Codiciiva> listaCodiciIva = new ObservableCollection<Codiciiva>();
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.codiciiva item in dBContext.codiciiva)
                {
                    Codiciiva codiciiva = new Codiciiva();
                    GestioneDB.CopiaProprieta(item, codiciiva);
                    listaCodiciIva.Add(codiciiva);
                }
            }
            return listaCodiciIva;
        }

        /// <summary>
        /// Reads back the rows written by AggiornaCodiciIva(matricola, list), for every register
        /// serial at once, since the filter is only on TipoTabella.
        /// </summary>
        internal ObservableCollection<Tabellaparametri> LeggiTabellaCodicIVA()
        {
            ObservableCollection<Tabellaparametri> listaTabellaParametri = new ObservableCollection<Tabellaparametri>();
            Tabellaparametri tabellaparametri;
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.tabellaparametri item in dBContext.tabellaparametri.Where(x => x.TipoTabella == "RTIVA"))
                {
                    tabellaparametri = new Tabellaparametri();
                    GestioneDB.CopiaProprieta(item, tabellaparametri);
                    listaTabellaParametri.Add(tabellaparametri);
                }
            }
            return listaTabellaParametri;
        }

        /// <summary>
        /// Reads back the rows written by AggiornaRepartoStrutture, for every serial and structure.
        /// </summary>
        internal ObservableCollection<Tabellaparametri> LeggiTabellaRepartiStruttura()
        {
            ObservableCollection<Tabellaparametri> listaTabellaParametri = new ObservableCollection<Tabellaparametri>();
            Tabellaparametri tabellaparametri;
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.tabellaparametri item in dBContext.tabellaparametri.Where(x => x.TipoTabella == "RTREPSTR"))
                {
                    tabellaparametri = new Tabellaparametri();
                    GestioneDB.CopiaProprieta(item, tabellaparametri);
                    listaTabellaParametri.Add(tabellaparametri);
                }
            }
            return listaTabellaParametri;
        }

        /// <summary>
        /// Ordered by Id so the list keeps a stable order between loads.
        /// </summary>
        internal ObservableCollection<StruttureRicettive> LeggiStruttureRicettive()
        {
            ObservableCollection<StruttureRicettive> listaStruttureRicettive = new ObservableCollection<StruttureRicettive>();
            StruttureRicettive struttureRicettive;
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.strutturericettive item in dBContext.strutturericettive.OrderBy(x => x.Id))
                {
                    struttureRicettive = new StruttureRicettive();
                    GestioneDB.CopiaProprieta(item, struttureRicettive);
                    listaStruttureRicettive.Add(struttureRicettive);
                }
            }
            return listaStruttureRicettive;
        }

        /// <summary>
        /// Only RepartoRegistratoreCassa is copied back; the other properties of each Codiciiva are
        /// ignored.
        /// </summary>
        internal void AggiornaCodiciIva(ObservableCollection<Codiciiva> listaCodiciiva)
        {
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Codiciiva codiceiva in listaCodiciiva)
                {
                    // The match is by VAT code, and First throws when a code is not found. Each
                    // change is saved on bridator own.
                    Libreria.Model.codiciiva cv = dBContext.codiciiva.First(x => x.Codice == codiceiva.Codice);
                    cv.RepartoRegistratoreCassa = codiceiva.RepartoRegistratoreCassa;
                    dBContext.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Inserts or updates one RTIVA row per VAT code with a non-zero IdVAT; codes with IdVAT 0
        /// are skipped, and any row already stored for them is left as is.
        /// </summary>
        internal void AggiornaCodiciIva(string matricola, ObservableCollection<Codiciiva> listaCodiciiva)
        {
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Codiciiva cd in listaCodiciiva.Where(x => x.IdVAT != 0))
                {
                    // The key is the serial padded with spaces to 11 characters followed by the
                    // VAT code, e.g. serial "ABC123" and code "22" give "ABC123" plus five spaces
                    // plus "22". PadRight does not shorten, so a serial longer than 11 characters
                    // is kept whole.
                    string codicetabella = matricola.PadRight(11) + cd.Codice;
                    tabellaparametri rtiva = dBContext.tabellaparametri
                        .Where(x => x.TipoTabella == "RTIVA" && x.Codice == codicetabella)
                        .FirstOrDefault();
                    // Descrizione is set only when the row is created; later runs change only
                    // Valori.
                    if (rtiva == null)
                    {
                        rtiva = new tabellaparametri();
                        rtiva.TipoTabella = "RTIVA";
                        rtiva.Codice = codicetabella;
                        rtiva.Descrizione = cd.Descrizione;
                        dBContext.tabellaparametri.Add(rtiva);
                    }

                    // Two-digit form: IdVAT 5 is stored as "05", 12 as "12"; values of 100 or more
                    // keep all their digits.
                    rtiva.Valori = cd.IdVAT.ToString("00");
                    dBContext.SaveChanges();
                }
            }
        }

        /// <summary>
        /// Each VAT code has three structure slots; a slot whose department is 0 is skipped, so no
        /// row is written for it and an existing row for that slot is not removed.
        /// </summary>
        internal void AggiornaRepartoStrutture(string matricola, ObservableCollection<Codiciiva> listaCodiciiva)
        {
            foreach (Codiciiva codiceiva in listaCodiciiva)
            {
                if (codiceiva.RepartoStruttura01 != 0) AggiornaRepartoStrutture(matricola, codiceiva, codiceiva.IdStruttura01, codiceiva.RepartoStruttura01);
                if (codiceiva.RepartoStruttura02 != 0) AggiornaRepartoStrutture(matricola, codiceiva, codiceiva.IdStruttura02, codiceiva.RepartoStruttura02);
                if (codiceiva.RepartoStruttura03 != 0) AggiornaRepartoStrutture(matricola, codiceiva, codiceiva.IdStruttura03, codiceiva.RepartoStruttura03);
            }
        }

        /// <summary>
        /// Upserts one RTREPSTR row for a serial, structure and VAT code, storing the department
        /// number in Valori.
        /// </summary>
        internal void AggiornaRepartoStrutture(string matricola, Codiciiva codiceiva, int idstruttura, int reparto)
        {
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                // Key layout: serial padded to 11, structure Id as three digits, then the VAT
                // code. Serial "ABC123", structure 7 and code "22" give "ABC123" plus five spaces
                // plus "00722".
                string codicetabella = matricola.PadRight(11) + idstruttura.ToString("000") + codiceiva.Codice;
                tabellaparametri latabella = dBContext.tabellaparametri
                    .Where(x => x.TipoTabella == "RTREPSTR" && x.Codice == codicetabella)
                    .FirstOrDefault();
                if (latabella == null)
                {
                    latabella = new tabellaparametri();
                    latabella.TipoTabella = "RTREPSTR";
                    latabella.Codice = codicetabella;
                    // As with RTIVA, Descrizione is set only on insert; Valori is overwritten on
                    // every call.
                    latabella.Descrizione = codiceiva.Descrizione;
                    dBContext.tabellaparametri.Add(latabella);
                }

                // Department 3 is stored as "03".
                latabella.Valori = reparto.ToString("00");
                dBContext.SaveChanges();
            }
        }

        internal ObservableCollection<Tipiincassi> LeggiTipiIncassi()
        {
            ObservableCollection<Tipiincassi> listaTipiIncassi = new ObservableCollection<Tipiincassi>();
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.tipiincassi item in dBContext.tipiincassi)
                {
                    Tipiincassi tipoincasso = new Tipiincassi();
                    GestioneDB.CopiaProprieta(item, tipoincasso);
                    listaTipiIncassi.Add(tipoincasso);
                }
            }
            return listaTipiIncassi;
        }

        /// <summary>
        /// Only PagamentoRegistratoreCassa is written back, one SaveChanges per payment type. First
        /// throws if an Id is no longer in the table.
        /// </summary>
        internal void AggiornaTipiIncassi(ObservableCollection<Tipiincassi> listatipiincassi)
        {
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Tipiincassi ti in listatipiincassi)
                {
                    Libreria.Model.tipiincassi tipiincassi = dBContext.tipiincassi.First(x => x.Id == ti.Id);
                    tipiincassi.PagamentoRegistratoreCassa = ti.PagamentoRegistratoreCassa;
                    dBContext.SaveChanges();
                }
            }
        }

        /// <summary>
        /// The list starts with a new, empty Account so that the first entry stands for no
        /// selection. Every database account follows it.
        /// </summary>
        internal ObservableCollection<Account> GetaAccount()
        {
            ObservableCollection<Account> list = new ObservableCollection<Account>();
            Account la = new Account();
            list.Add(la);
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                foreach (Libreria.Model.account item in dBContext.account)
                {
                    la = new Account();
                    GestioneDB.CopiaProprieta(item, la);
                    list.Add(la);
                }

                // Links technicians to accounts by email: the technician's anagrafica is fetched
                // through GestioneAnagraficaProvider and its IndirizzoEmail is compared with each
                // account. Only the first account with that email gets IdTecnico, and accounts
                // with no match keep whatever IdTecnico they had.
                foreach (Libreria.Model.tecnici item in dBContext.tecnici)
                {
                    GestioneAnagrafica.Model.Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagrafica(item.IdAnagrafica);
                    Account? account = list.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                    if (account != null) account.IdTecnico = item.Id;
                }
            }

            return list;
        }

        /// <summary>
        /// Picks the account to preselect. It starts with the first account marked Predefinito,
        /// then, when the current user has a technician, prefers the account whose email matches
        /// that technician's anagrafica. Returns null when neither applies.
        /// </summary>
        internal int? AccountIniziale(ObservableCollection<Account> listaaccount)
        {
            int? value = null;

            if (listaaccount.FirstOrDefault(x => x.Predefinito.GetValueOrDefault()) != null) value = listaaccount.FirstOrDefault(x => x.Predefinito.GetValueOrDefault())!.Id;

            if (!InfoGlobali.TecnicoUtente.IsNullOrZero())
            {
                using (LibreriaDBContext dBContext = new LibreriaDBContext())
                {
                    tecnici? tecnico = dBContext.tecnici.FirstOrDefault(x => x.Id == InfoGlobali.TecnicoUtente);
                    if (tecnico != null)
                    {
                        // First throws if the technician's anagrafica row is missing. An empty
                        // email skips the match, so the Predefinito choice stands.
                        anagrafica anagrafica = dBContext.anagrafica.First(x => x.Id == tecnico.IdAnagrafica);
                        if (!string.IsNullOrEmpty(anagrafica.IndirizzoEmail))
                        {
                            Account? accountdefault = listaaccount.FirstOrDefault(x => x.IndirizzoEmail == anagrafica.IndirizzoEmail);
                            if (accountdefault != null) value = accountdefault.Id;
                        }
                    }
                }
            }

            return value;
        }

        /// <summary>
        /// Lists receipt records of one Provenienza that are flagged for PDF, with tipopdf choosing
        /// the filter. "N" keeps rows with no PDF, "S" rows with a PDF within the optional date
        /// range, and "E" rows with a PDF whose swEmail is null or 0. The result is sorted by print
        /// time, then by ScontrinoNumero.
        /// </summary>
        internal ObservableCollection<Datirt> LeggiDatiRT(string tipopdf, DateTime? datainiziopdf, DateTime? datafinepdf, string provenienza)
        {
            ObservableCollection<Datirt> list = new ObservableCollection<Datirt>();
            Datirt itemdatirt = new Datirt();
            DateTime? tempdatafine = datafinepdf;
            // The end date is moved one day on and used with "<" below, so a whole end day is
            // included: an end of 10 March at midnight becomes "before 11 March 00:00".
            if (!datafinepdf.IsNullOrZero()) tempdatafine = tempdatafine!.Value.AddDays(1);
            string sqlc;
            using (LibreriaDBContext dbcontext = new LibreriaDBContext())
            {
                // swCancellato and swEmail are not selected, so Datirt.swCancellato keeps the
                // value of a newly created Datirt.
                sqlc = "select Id, Provenienza, IdProvenienza, DataOraStampa, NumeroScontrino, NumeroChiusura, CodiceScontrino, swStampaPdf, IndirizzoEmail, DocumentoPDF ";
                sqlc += "from datirt ";
                sqlc += "where Provenienza = @provenienza and swStampaPdf = 1 and ";
                // Each case appends its own filter after the trailing "and" already in the text,
                // so the order of these appends must stay as it is.
                switch (tipopdf)
                {
                    case "N":
                        sqlc += "DocumentoPDF is null ";
                        break;
                    case "S":
                        sqlc += "DocumentoPDF is not null ";
                        if (!datainiziopdf.IsNullOrZero()) sqlc += "and DataOraStampa >= @datainizio ";
                        if (!datafinepdf.IsNullOrZero()) sqlc += "and DataOraStampa < @datafine ";
                        break;
                    case "E":
                        sqlc += "DocumentoPDF is not null and (swEmail is null or swEmail = 0) ";
                        break;
                    default:
                        break;
                }

                // The command runs on the context's own DbConnection, so the connection has to be
                // opened explicitly before ExecuteReader; disposing the context releases it.
                using (DbCommand command = dbcontext.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sqlc;
                    command.Parameters.Add(Varie.ImpostaParametro("@provenienza", provenienza, DbType.String));
                    if (!datainiziopdf.IsNullOrZero()) command.Parameters.Add(Varie.ImpostaParametro("@datainizio", datainiziopdf, DbType.DateTime));
                    if (!datafinepdf.IsNullOrZero()) command.Parameters.Add(Varie.ImpostaParametro("@datafine", tempdatafine, DbType.DateTime));

                    dbcontext.Database.OpenConnection();
                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            itemdatirt = new Datirt();
                            // These six columns are cast directly, so a NULL in any of them throws
                            // InvalidCastException; the columns after them are checked against
                            // DBNull first.
                            itemdatirt.Id = (int)reader["Id"];
                            itemdatirt.Provenienza = (string)reader["Provenienza"];
                            itemdatirt.IdProvenienza = (int)reader["IdProvenienza"];
                            itemdatirt.DataOraStampa = (DateTime)reader["DataOraStampa"];
                            itemdatirt.NumeroScontrino = (int)reader["NumeroScontrino"];
                            itemdatirt.NumeroChiusura = (int)reader["NumeroChiusura"];
                            if (reader["CodiceScontrino"] != DBNull.Value) itemdatirt.CodiceScontrino = (int)reader["CodiceScontrino"];
                            if (reader["swStampaPdf"] != DBNull.Value) itemdatirt.swStampaPdf = (bool)reader["swStampaPdf"];
                            if (reader["IndirizzoEmail"] != DBNull.Value) itemdatirt.IndirizzoEmail = (string)reader["IndirizzoEmail"];

                            if (reader["DocumentoPDF"] != DBNull.Value) itemdatirt.DocumentoPDF = (string)reader["DocumentoPDF"];

                            // Display key made of receipt number and closure number, four digits
                            // each: receipt 12 in closure 3 gives "0012-0003". Because of the
                            // padding, the ThenBy sort on this string matches numeric order up to
                            // 9999.
                            itemdatirt.ScontrinoNumero = itemdatirt.NumeroScontrino.ToString("0000") + "-" + itemdatirt.NumeroChiusura.ToString("0000");
                            // The PDF column shows only when a PDF is stored.
                            itemdatirt.swVisibilePDF = Visibility.Hidden;
                            if (!string.IsNullOrEmpty(itemdatirt.DocumentoPDF)) itemdatirt.swVisibilePDF = Visibility.Visible;

                            // The deleted marker shows only for rows that have a PDF and are not
                            // marked deleted.
                            itemdatirt.swVisibileCancellato = Visibility.Visible;
                            if (itemdatirt.swCancellato.GetValueOrDefault() || string.IsNullOrEmpty(itemdatirt.DocumentoPDF)) itemdatirt.swVisibileCancellato = Visibility.Hidden;

                            list.Add(itemdatirt);
                        }
                        reader.Close();
                    }
                }
            }

            ObservableCollection<Datirt> dgdocumenti = new ObservableCollection<Datirt>(list.OrderBy(d => d.DataOraStampa).ThenBy(n => n.ScontrinoNumero));
            return dgdocumenti;
        }

        /// <summary>
        /// Copies every property of the view model onto the tracked entity with
        /// GestioneDB.CopiaProprieta and saves through GestioneDB.Salvadati. First throws when the
        /// Id is not found.
        /// </summary>
        public void AggiornaDatiRT(Datirt datirt)
        {
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                Libreria.Model.datirt dt = dBContext.datirt.First(x => x.Id == datirt.Id);
                GestioneDB.CopiaProprieta(datirt, dt);
                bool result = GestioneDB.Salvadati(dBContext);
            }
        }

        /// <summary>
        /// Returns RagionprineVane of the first anagrafica joined to the source record, or an empty
        /// string when no row is found. "M" reaches anagrafica through movimentimagazzino and
        /// clifor, "H" through cassa. Any other value adds no join or where clause. "top 1" is SQL
        /// Server syntax.
        /// </summary>
        public string LeggiIntestatarioRT(string provenienza, int idprovenienza)
        {
            string intestazione = string.Empty;
            using (LibreriaDBContext dBContext = new LibreriaDBContext())
            {
                string sqlc = string.Empty;
                sqlc += "select top 1 RagionprineVane from anagrafica ";
                switch (provenienza)
                {
                    case "M":
                        sqlc += "inner join clifor on clifor.IdAnagrafica = anagrafica.Id ";
                        sqlc += "inner join movimentimagazzino on movimentimagazzino.IdClifor = clifor.Id ";
                        sqlc += "where movimentimagazzino.Id = @idprovenienza ";
                        break;
                    case "H":
                        sqlc += "inner join cassa on cassa.IdAnagraficaIntestatario = anagrafica.Id ";
                        sqlc += "where cassa.Id = @idprovenienza ";
                        break;
                    default:
                        break;
                }

                using (DbCommand command = dBContext.Database.GetDbConnection().CreateCommand())
                {
                    command.CommandText = sqlc;
                    command.Parameters.Add(Varie.ImpostaParametro("@idprovenienza", idprovenienza, DbType.Int32));

                    dBContext.Database.OpenConnection();
                    using (DbDataReader reader = command.ExecuteReader())
                    {
                        if (reader.HasRows)
                        {
                            reader.Read();
                            intestazione = (string)reader["RagionprineVane"];
                        }
                        reader.Close();
                    }
                }
            }

            return intestazione;
        }

        /// <summary>
        /// Lists the "TCP" templates stored locally that have no LicenzaUso or one equal to the
        /// licence in InfoGlobali, sorted by name.
        /// </summary>
        public ObservableCollection<Tabelle> CaricaTipiEmail()
        {
            int licenzauso = Convert.ToInt32(InfoGlobali.LicenzaUso);
            // In debug mode the licence number is replaced with 9999 before the query.
            if (InfoGlobali.ModalitaDebug) licenzauso = 9999;

            if (InfoGlobali.ModalitaDebug && licenzauso != 9999)
                return CaricaTipiEmail(licenzauso);

            ObservableCollection<Tabelle> dgtabelle = new ObservableCollection<Tabelle>();
            dgtabelle.Clear();
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                // A template with a null LicenzaUso is shared by all licences, so it is listed
                // whatever the licence number.
                foreach (Libreria.Model.formule item in context.formule.Where(x => x.Tipo == "TCP" && (x.LicenzaUso == null || x.LicenzaUso == licenzauso)))
                {
                    Tabelle t = new Tabelle();
                    t.Id = item.Id;
                    t.Codice = item.Nome;
                    dgtabelle.Add(t);
                }
            }

            ObservableCollection<Tabelle> dgtabellefinale = new ObservableCollection<Tabelle>(dgtabelle.OrderBy(o => o.Codice));
            return dgtabellefinale;
        }

        /// <summary>
        /// Brings the local formule table in line with the web service for one licence, then lists
        /// the "TCP" templates. A web template is matched locally by Tipo, Nome and the same
        /// LicenzaUso, with null matching only null.
        /// </summary>
        internal ObservableCollection<Tabelle> CaricaTipiEmail(int licenzauso)
        {
            ObservableCollection<Tabelle> dgtabelle = new ObservableCollection<Tabelle>();
            dgtabelle.Clear();

            WSAttivazioni.WSAttivazioniSoapClient wsa = EndPoints.CreaIstanzaWSAttivazioni();
            List<WSAttivazioni.DatiFormule> listaformuleweb = new List<WSAttivazioni.DatiFormule>(wsa.GetFormule(licenzauso));
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                foreach (WSAttivazioni.DatiFormule itemformulaweb in listaformuleweb.Where(x => x.Tipo == "TCP"))
                {
                    Libreria.Model.formule itemformula =
                        context.formule.FirstOrDefault(x => x.Tipo == itemformulaweb.Tipo && x.Nome == itemformulaweb.Nome && ((itemformulaweb.LicenzaUso != null && x.LicenzaUso == itemformulaweb.LicenzaUso) || (itemformulaweb.LicenzaUso == null && x.LicenzaUso == null)));
                    // Not found locally: the full record, including its files, is fetched with
                    // GetDatiFormula and inserted. SaveChanges runs at once so the generated Id is
                    // available for the list entry below.
                    if (itemformula == null)
                    {
                        WSAttivazioni.DatiFormule itemformulain = wsa.GetDatiFormula(itemformulaweb.Id);
                        itemformula = new();
                        itemformula.Tipo = itemformulain.Tipo;
                        itemformula.Nome = itemformulain.Nome;
                        itemformula.Data = itemformulain.Data;
                        itemformula.FileAllegato = itemformulain.FileAllegato;
                        itemformula.FileSecondario = itemformulain.FileSecondario;
                        itemformula.LicenzaUso = itemformulain.LicenzaUso;
                        context.formule.Add(itemformula);
                        context.SaveChanges();
                    }
                    else
                    {
                        // Already present: the files are fetched again only when the web date is
                        // later than the stored one; otherwise the local copy is used as is.
                        if (itemformula.Data < itemformulaweb.Data)
                        {
                            WSAttivazioni.DatiFormule itemformulain = wsa.GetDatiFormula(itemformulaweb.Id);
                            itemformula.Data = itemformulain.Data;
                            itemformula.FileAllegato = itemformulain.FileAllegato;
                            itemformula.FileSecondario = itemformulain.FileSecondario;
                            context.SaveChanges();
                        }
                    }

                    // Local Id and name are listed, so CaricaEmail can load the template by this
                    // Id.
                    Tabelle t = new Tabelle();
                    t.Id = itemformula.Id;
                    t.Codice = itemformula.Nome;
                    dgtabelle.Add(t);
                }

            }

            ObservableCollection<Tabelle> dgtabellefinale = new ObservableCollection<Tabelle>(dgtabelle.OrderBy(o => o.Codice));
            return dgtabellefinale;
        }

        /// <summary>
        /// Loads template idformula: FileAllegato is Base64-decoded and parsed as XML, and the
        /// optional FileSecondario is Base64-decoded and read as text into corpohtml. First throws
        /// for an unknown Id, Convert.FromBase64String throws FormatException on bad input, and
        /// corpohtml stays null when FileSecondario is empty.
        /// </summary>
        internal XDocument CaricaEmail(int idformula, out string corpohtml)
        {
            corpohtml = null;
            XDocument xdoc = null;
            using (LibreriaSystemContext context = new LibreriaSystemContext())
            {
                Libreria.Model.formule formula = context.formule.First(x => x.Id == idformula);
                byte[] dataxml = Convert.FromBase64String(formula.FileAllegato);
                MemoryStream msxml = new MemoryStream(dataxml);
                xdoc = XDocument.Load(msxml);

                if (!string.IsNullOrEmpty(formula.FileSecondario))
                {
                    dataxml = Convert.FromBase64String(formula.FileSecondario);
                    msxml = new MemoryStream(dataxml);
                    msxml.Position = 0;
                    // StreamReader reads UTF-8 unless the decoded bytes start with a byte order
                    // mark for another encoding.
                    StreamReader sr = new StreamReader(msxml);
                    corpohtml = sr.ReadToEnd();
                    sr.Close();
                }
            }
            return xdoc;
        }

    }
}
