/*
 * Validates accounting entries before they are saved, builds their descriptions, deletes year-end
 * closing and opening entries, and reads entries with their VAT lines for VAT settlement, the VAT
 * register, the purchase plafond and EU registrations. Every database method opens its own
 * LibreriaDBContext and disposes it before returning. Most queries are limited to the company in
 * InfoGlobali.IdAziendaCorrente. The Ctr methods return an empty string when the check passes, and
 * otherwise a message naming the clashing entry. ListaPNLiquidazione and GetListaRegiva select
 * their columns and hand the reader to LeggiRighePNIva, which folds the rows into entries. PNCee
 * then appends EU copies to such a list.
 */
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using LibreriaContabilita.DataAccess;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using LibreriaContabilita.Model;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {
        /// <summary>
        /// Looks for another entry that already carries numerodocumento and returns a message with
        /// that entry's registration date and number. The match depends on tipopartita: "C" matches
        /// on the VAT section of the reason, while "F" and "S" match on the counterpart code in
        /// partita. Any other type returns an empty string without checking anything. idpriman is
        /// the entry being edited, or 0 for a new one.
        /// </summary>
        public static string CtrDocumento(int idpriman, int esercizio, int idattivita, string tipopartita, int? partita, int? sezionale, string numerodocumento)
        {
            // Stays empty unless a clashing entry is found, so an empty return means the document
            // number is free.
            string risp = "";
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                switch (tipopartita)
                {
                    case "C":
                        // For "C" the entry is joined to its reason so it can be filtered on the
                        // reason's SezionaleIVA. The counterpart in partita is not compared, so
                        // the same document number clashes across different counterparts within
                        // one section. Only the first match is used.
                        var cliente = db.primanota.Join(db.causalicontabili, Tpn => Tpn.IdCausaleContabile, causale => causale.Id, (Tpn, causale) => new { Tpn, causale })
                            .Where(h => h.Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente && h.Tpn.IdAttivita == idattivita &&
                            h.Tpn.Esercizio == esercizio && h.Tpn.TipoContropartita == tipopartita &&
                            h.Tpn.NumeroDocumento == numerodocumento && h.causale.SezionaleIVA == sezionale).Select(Tpn => new { pn = Tpn.Tpn }).ToList().FirstOrDefault();
                        if (cliente != null)
                        {
                            // A new entry (idpriman 0) clashes with any match. An edited entry
                            // clashes only when the match is a different entry, so re-saving the
                            // same entry does not flag itself. The "#######" format prints the
                            // number without leading zeros, so 42 becomes "42".
                            if ((idpriman == 0) || (cliente.pn.Id != idpriman))
                                risp = "Documento già esistente " + cliente.pn.DataRegistrazione.ToShortDateString() + "-" + cliente.pn.NumeroRegistrazione.ToString("#######");
                        }
                        break;

                    case "F":
                    case "S":
                        // For "F" and "S" the match is on activity, year, counterpart type and
                        // code, and document number. The reason and its section are not involved
                        // here.
                        var pn = db.primanota.Where(x => x.IdAttivita == idattivita &&
                                x.Esercizio == esercizio && x.TipoContropartita == tipopartita &&
                                x.Contropartita == partita && x.NumeroDocumento == numerodocumento).FirstOrDefault();
                        if (pn != null)
                        {
                            // Applies the same rule as the "C" case: skip the entry's own record
                            // and flag any other.
                            if ((idpriman == 0) || (pn.Id != idpriman))
                                risp = "Documento già esistente " + pn.DataRegistrazione.ToShortDateString() + "-" + pn.NumeroRegistrazione.ToString("#######");
                        }
                        break;

                    // Unknown counterpart types are not checked, so risp is returned empty.
                    default:
                        break;
                }
            }
            return risp;
        }

        /// <summary>
        /// Checks that the VAT protocol (register of the reason's model, section, number and bis)
        /// is not already used in the activity and year by another entry than idpriman. Returns
        /// the message with the registration date and number of the entry that holds it, or an
        /// empty string.
        /// </summary>
        public static string CtrProtocollo(int idattivita, int esercizio, string registro, int? sezionale, int? protocollo, int? protocollobis, int idpriman)
        {
            string risp = "";
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Adds the protocol number, the bis suffix and an exclusion of the edited entry to
                // the register and section query, then runs it. With idpriman 0 every entry
                // holding the protocol counts as a clash.
                var pn = RegistrazioniProtocollo(db, idattivita, esercizio, registro, sezionale)
                    .Where(x => x.ProtocolloIva == protocollo && x.ProtocolloIvaBis == protocollobis && x.Id != idpriman).FirstOrDefault();
                if (pn != null)
                    risp = "Protocollo già esistente " + pn.DataRegistrazione.ToShortDateString() + "-" + pn.NumeroRegistrazione.ToString("#######");
            }
            return risp;
        }

        /// <summary>
        /// Checks that the VAT protocol follows the registration dates in its register and
        /// section: no lower protocol with a later date, no higher protocol with an earlier date.
        /// Returns the message with the entry out of order, or an empty string.
        /// </summary>
        public static string CtrProtocolloData(int idattivita, int esercizio, DateTime dataregistrazione, string registro, int? sezionale, int? protocollo, int? protocollobis)
        {
            string risp = "";
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Flags an entry when protocol order and date order disagree. For example, a new
                // protocol 10 clashes with an existing protocol 8 registered on a later day, or
                // with a protocol 12 registered on an earlier day. Equal protocols and equal dates
                // are not flagged. A null protocollo makes both comparisons false, so nothing is
                // found.
                var pn = RegistrazioniProtocollo(db, idattivita, esercizio, registro, sezionale)
                    .Where(x => (x.ProtocolloIva < protocollo && x.DataRegistrazione > dataregistrazione)
                             || (x.ProtocolloIva > protocollo && x.DataRegistrazione < dataregistrazione)).FirstOrDefault();
                // Reports only the first out-of-sequence entry found, with its protocol and
                // registration date.
                if (pn != null)
                    risp = "Protocollo non in sequenza con la data: protocollo " + pn.ProtocolloIva.ToString() + " del " + pn.DataRegistrazione.ToShortDateString();
            }
            return risp;
        }

        /// <summary>
        /// The entries of the current company, activity and year whose reason has this VAT
        /// section and whose model has this VAT register.
        /// </summary>
        private static IQueryable<Libreria.Model.primanota> RegistrazioniProtocollo(LibreriaDBContext db, int idattivita, int esercizio, string registro, int? sezionale)
        {
            // Returns an unexecuted query over the caller's context. Callers must add their
            // filters and run it before their using block disposes db. The joins through the
            // reason to its model supply SezionaleIVA and RegistroIVA.
            return db.primanota
                .Join(db.causalicontabili, Tpn => Tpn.IdCausaleContabile, causale => causale.Id, (Tpn, causale) => new { Tpn, causale })
                .Join(db.modellicontabili, h => h.causale.IdModellicontabili, modello => modello.Id, (h, modello) => new { h.Tpn, h.causale, modello })
                .Where(h => h.Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente && h.Tpn.IdAttivita == idattivita && h.Tpn.Esercizio == esercizio
                         && h.modello.RegistroIVA == registro && h.causale.SezionaleIVA == sezionale)
                .Select(h => h.Tpn);
        }

        /// <summary>
        /// Finds an entry that matches an incoming document on activity, year, counterpart type and
        /// code, document date and trimmed document number. Returns its Id, or 0 when there is
        /// none. The company is not part of the filter.
        /// </summary>
        public static int CtrDocumentoFE(int esercizio, int idattivita, string tipopartita, int? partita, DateTime datadocumento, string numerodocumento)
        {
            int idpriman = 0;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                primanota pn = new primanota();
                // Trims the incoming number, so trailing spaces on it do not prevent a match. The
                // stored NumeroDocumento is compared as it is.
                pn = db.primanota.Where(x => x.IdAttivita == idattivita &&
                        x.Esercizio == esercizio && x.TipoContropartita == tipopartita &&
                        x.Contropartita == partita && x.DataDocumento == datadocumento &&
                        x.NumeroDocumento == numerodocumento.Trim()).FirstOrDefault();
                // When no entry matches, idpriman keeps its initial 0, which callers can treat as
                // "not found".
                if (pn != null) idpriman = pn.Id;
            }
            return idpriman;
        }

        /// <summary>
        /// Fills in an empty entry description from the reason's description settings.
        /// descrizionetipo selects the rule: "F" copies the fixed text, and "V" composes text plus
        /// up to two fields of the entry. Each field code in descrizionetipo1 and descrizionetipo2
        /// is "DR" registration date, "DD" document date, "ND" document number or "RS"
        /// ragionprinevane. Dates use the current culture's short date format.
        /// </summary>
        public static string CalcoloDescrizione(LibreriaContabilita.Model.Primanota PN, string ragionprinevane, string descrizione,
            string descrizionetipo, string descrizionedescrizione, string descrizionedescr1, string descrizionetipo1,
            string descrizionedescr2, string descrizionetipo2)
        {
            // A description that is already filled in is returned unchanged, so the settings only
            // fill blanks.
            if (string.IsNullOrEmpty(descrizione))
            {
                switch (descrizionetipo)
                {
                    // "M" adds nothing, so the empty description is returned as it came in.
                    case "M":

                        break;
                    case "F":
                        // "F" takes descrizionedescrizione as it is, without trimming.
                        descrizione = descrizionedescrizione;
                        break;
                    // Composes descr1, field 1, descr2 and field 2, joined by single spaces. For
                    // example, descr1 "Fattura", tipo1 "ND" with NumeroDocumento "123 ", and an
                    // empty descr2 and tipo2 give "Fattura 123".
                    case "V":
                        // When descr1 is empty the description stays empty, so the first field
                        // added starts with a space, such as " 123".
                        if (!string.IsNullOrEmpty(descrizionedescr1))
                            descrizione = descrizionedescr1.Trim();
                        switch (descrizionetipo1)
                        {
                            case "DR":
                                descrizione = descrizione + " " + PN.DataRegistrazione.ToShortDateString();
                                break;
                            case "DD":
                                // A missing document date adds nothing, and this check avoids
                                // reading Value when the date is not set.
                                if (!PN.DataDocumento.IsNullOrZero())
                                    descrizione = descrizione + " " + PN.DataDocumento.Value.ToShortDateString();
                                break;
                            case "ND":
                                if (!string.IsNullOrEmpty(PN.NumeroDocumento))
                                    descrizione = descrizione + " " + PN.NumeroDocumento.Trim();
                                break;
                            case "RS":
                                if (!string.IsNullOrEmpty(ragionprinevane))
                                    descrizione = descrizione + " " + ragionprinevane.Trim();
                                break;
                            default:
                                break;
                        }
                        // The second fixed text is appended after field 1 whether or not field 1
                        // added anything.
                        if (!string.IsNullOrEmpty(descrizionedescr2))
                            descrizione = descrizione + " " + descrizionedescr2.Trim();
                        // Field 2 uses the same codes and the same skipping of empty values as
                        // field 1.
                        switch (descrizionetipo2)
                        {
                            case "DR":
                                descrizione = descrizione + " " + PN.DataRegistrazione.ToShortDateString();
                                break;
                            case "DD":
                                if (!PN.DataDocumento.IsNullOrZero())
                                    descrizione = descrizione + " " + PN.DataDocumento.Value.ToShortDateString();
                                break;
                            case "ND":
                                if (!string.IsNullOrEmpty(PN.NumeroDocumento))
                                    descrizione = descrizione + " " + PN.NumeroDocumento.Trim();
                                break;
                            case "RS":
                                if (!string.IsNullOrEmpty(ragionprinevane))
                                    descrizione = descrizione + " " + ragionprinevane.Trim();
                                break;
                            default:
                                break;
                        }
                        break;

                    default:
                        break;
                }
            }
            return descrizione;
        }

        /// <summary>
        /// Deletes the closing entries of EsercizioFiltro, the opening entries of the following
        /// year, or both, depending on tipochiusura. IdAttivita 0 covers every activity of the
        /// current company. Each entry is removed through CancellaPN one at a time.
        /// </summary>
        public static void CancellaAperturaChiusura(int EsercizioFiltro, int IdAttivita, string tipochiusura)
        {
            ObservableCollection<LibreriaContabilita.Model.Primanota> listaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // "E" and "C" remove only the closings, and "T" removes both closings and
                // openings. Closings are removed first.
                if (tipochiusura == "E" || tipochiusura == "T" || tipochiusura == "C")
                {
                    // Collects only the ids with ToList, so the query has finished before any
                    // deletion starts.
                    var queryPN = db.primanota.Where(Tpn => Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente &&
                    (IdAttivita == 0 || Tpn.IdAttivita == IdAttivita) &&
                                Tpn.Esercizio == EsercizioFiltro &&
                                Tpn.swAperturaChiusura == "C").Select(Tpn => new { Tpn.Id }).ToList();
                    foreach (var pn in queryPN)
                    {
                        // Each closing entry goes through CancellaPN, so its deletion follows the
                        // same path as deleting one entry by hand.
                        CancellaPN(pn.Id,false, 0,0,null);
                    }
                }
                // "P" and "A" remove only the openings, and "T" also reaches this block after the
                // closings.
                if (tipochiusura == "P" || tipochiusura == "T" || tipochiusura == "A")
                {
                    // Openings belong to the year after the closed one, so the filter uses
                    // EsercizioFiltro + 1 with flag "A".
                    var queryPN = db.primanota.Where(Tpn => Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente &&
                    (IdAttivita == 0 || Tpn.IdAttivita == IdAttivita) &&
                    Tpn.Esercizio == EsercizioFiltro + 1 &&
                                Tpn.swAperturaChiusura == "A").Select(Tpn => new { Tpn.Id }).ToList();
                    foreach (var pn in queryPN)
                    {
                        CancellaPN(pn.Id, false, 0, 0, null);
                    }
                }
            }
        }

        /// <summary>
        /// The form without the year: the year takes no part in the read (see below).
        /// </summary>
        public static ObservableCollection<LibreriaContabilita.Model.Primanota> ListaPNLiquidazione(DateTime DallaDataFiltro, DateTime AllaDataFiltro)
            => ListaPNLiquidazione(0, DallaDataFiltro, AllaDataFiltro);

        /// <summary>
        /// Loads every VAT line whose entry's competence date falls in the range, inclusive at both
        /// ends. Each entry appears once and carries bridator VAT lines in ListaIva. ListaConti is left
        /// empty.
        /// </summary>
        public static ObservableCollection<LibreriaContabilita.Model.Primanota> ListaPNLiquidazione(int EsercizioFiltro, DateTime DallaDataFiltro, DateTime AllaDataFiltro)
        {
            // Filled by LeggiRighePNIva with one Primanota per entry, then copied into a sorted
            // collection at the end.
            ObservableCollection<LibreriaContabilita.Model.Primanota> listaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string SelectString;
                // The selected columns must include every column that LeggiRighePNIva reads with
                // swregistro false. A column missing from the select makes the reader throw when
                // that column is accessed.
                SelectString = String.Format("select primanotaiva.Id, primanotaiva.IdPrimaNota, primanotaiva.CodiceIva, primanotaiva.Imponibile, primanotaiva.Imposta, primanotaiva.IndetraibilitaIva, primanotaiva.IndetraibilitaCosti, primanotaiva.swomaggio, ");
                SelectString += "primanota.Id as idpn , primanota.IdAzienda, primanota.IdAttivita, primanota.Esercizio, primanota.DataRegistrazione, primanota.NumeroRegistrazione, primanota.IdCausaleContabile, ";
                SelectString += "primanota.DataDocumento, primanota.NumeroDocumento, primanota.ProtocolloIva, primanota.ProtocolloIvaBis, primanota.ProtocolloCEEIva, primanota.ProtocolloCEEIvaBis, primanota.DataCompetenza, ";
                SelectString += "primanota.TotaleRegistrazione, primanota.CodicePagamento, primanota.TipoContropartita, primanota.Contropartita, ";
                SelectString += "causalicontabili.SezionaleIVA, causalicontabili.swReverseCharge, ";
                SelectString += "causalicontabili.swIvaDifferita, causalicontabili.CompetenzaIVA, causalicontabili.swAcquistiVentilazione, ";
                SelectString += "modellicontabili.RegistroIVA, modellicontabili.AggiornamentoIva, ";
                SelectString += "codiciiva.Aliquota as Aliquota ";
                SelectString += "FROM primanotaiva ";
                SelectString += "inner join primanota on primanota.id = primanotaiva.IdPrimaNota ";
                SelectString += "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                SelectString += "inner join modellicontabili on modellicontabili.id = causalicontabili.IdModellicontabili ";
                // This is a left join, so a VAT code missing from codiciiva still yields bridator line,
                // with a null Aliquota.
                SelectString += "LEFT OUTER join codiciiva on codiciiva.Codice = primanotaiva.CodiceIva ";
                // DataCompetenza is compared at both ends with the values as given, including
                // their time of day. Activity and year are not filtered here.
                SelectString += "where primanota.IdAzienda = @idazienda and primanota.DataCompetenza >= @datainizio and primanota.DataCompetenza <= @datafine";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = SelectString;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datainizio", DallaDataFiltro, System.Data.DbType.DateTime));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datafine", AllaDataFiltro, System.Data.DbType.DateTime));
                    // GetDbConnection does not open the connection, so it is opened here before
                    // ExecuteReader. Disposing the context at the end of the using block releases
                    // it.
                    db.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        // false skips DescrizioneRegistrazione, DataRegistroIva,
                        // DataIncassoPagamento and swStampaBollato, which this query does not
                        // select.
                        LeggiRighePNIva(reader, listaPN, false);
                        reader.Close();
                    }
                }
            }

            // Sorting is done in memory by registration date and then number, because the SQL has
            // no ORDER BY.
            var listapn = new ObservableCollection<LibreriaContabilita.Model.Primanota>(
                listaPN
                .OrderBy(o => o.DataRegistrazione)
                .ThenBy(o => o.NumeroRegistrazione)
                );
            return listapn;
        }
        /// <summary>
        /// Reads the VAT lines of one entry, with taxable amount, tax and non-deductible
        /// percentages only. Returns an empty collection when the entry has no lines. swOmaggio and
        /// Aliquota are not read here.
        /// </summary>
        public static ObservableCollection<LibreriaContabilita.Model.Primanotaiva> ListaPNIva(int idpriman)
        {
            ObservableCollection<LibreriaContabilita.Model.Primanotaiva> listaPNIva = new ObservableCollection<LibreriaContabilita.Model.Primanotaiva>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string SelectString;
                SelectString = String.Format("select primanotaiva.Id, primanotaiva.IdPrimaNota, primanotaiva.CodiceIva, primanotaiva.Imponibile, primanotaiva.Imposta, primanotaiva.IndetraibilitaIva, primanotaiva.IndetraibilitaCosti ");
                SelectString += "FROM primanotaiva ";
                SelectString += "where primanotaiva.IdPrimaNota = @idpriman ";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = SelectString;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idpriman", idpriman, System.Data.DbType.Int32));
                    // The command runs on the context's own connection, which must be opened here
                    // because GetDbConnection only returns it.
                    db.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            var pniva = new LibreriaContabilita.Model.Primanotaiva();
                            pniva.Id = (int)reader["Id"];
                            pniva.IdPrimaNota = (int)reader["IdPrimaNota"];
                            // Codes are stored upper-cased, so comparisons with codes read by
                            // LeggiRighePNIva use the same casing.
                            if (reader["CodiceIva"] != DBNull.Value) pniva.CodiceIva = ((string)reader["CodiceIva"]).ToUpper();
                            if (reader["Imponibile"] != DBNull.Value) pniva.Imponibile = (decimal)reader["Imponibile"];
                            if (reader["Imposta"] != DBNull.Value) pniva.Imposta = (decimal)reader["Imposta"];
                            if (reader["IndetraibilitaIva"] != DBNull.Value) pniva.IndetraibilitaIva = (decimal)reader["IndetraibilitaIva"];
                            if (reader["IndetraibilitaCosti"] != DBNull.Value) pniva.IndetraibilitaCosti = (decimal)reader["IndetraibilitaCosti"];
                            listaPNIva.Add(pniva);
                        }
                        reader.Close();
                    }
                }
            }
            return listaPNIva;
        }

        /// <summary>
        /// Reads the rows of a primanotaiva query joined to its entry (idpn), reason and model, as
        /// ListaPNLiquidazione and GetListaRegiva select them, into one Primanota an entry with its
        /// VAT lines in ListaIva. swregistro also reads the VAT-register columns that only
        /// GetListaRegiva selects.
        /// </summary>
        private static void LeggiRighePNIva(System.Data.Common.DbDataReader reader, ObservableCollection<LibreriaContabilita.Model.Primanota> listaPN, bool swregistro)
        {
            // idpn starts at 0 so that the first row always starts a new entry.
            int idpn = 0;
            LibreriaContabilita.Model.Primanota pn = new LibreriaContabilita.Model.Primanota();
            while (reader.Read())
            {
                // A new entry starts whenever idpn differs from the previous row. The rows of one
                // entry must therefore arrive consecutively; if they are split, the same entry is
                // added twice with part of its lines each.
                int newidpn = (int)reader["idpn"];
                if (newidpn != idpn)
                {
                    pn = new LibreriaContabilita.Model.Primanota();
                    pn.ListaConti = new ObservableCollection<Primanotaconti>();
                    pn.ListaIva = new ObservableCollection<Primanotaiva>();
                    pn.Id = newidpn;
                    idpn = newidpn;
                    // The unboxing cast requires IdAzienda to come back as a 16-bit integer. Any
                    // other column type throws InvalidCastException.
                    pn.IdAzienda = ((Int16)reader["IdAzienda"]);
                    pn.IdAttivita = (int)reader["IdAttivita"];
                    pn.Esercizio = (int)reader["Esercizio"];
                    pn.DataRegistrazione = (DateTime)reader["DataRegistrazione"];
                    pn.NumeroRegistrazione = (int)reader["NumeroRegistrazione"];
                    pn.IdCausaleContabile = (int)reader["IdCausaleContabile"];
                    // Entry fields are read only from the first row of each entry. Nullable
                    // columns are skipped when null, so the property keeps its default.
                    if (reader["DataDocumento"] != DBNull.Value) pn.DataDocumento = (DateTime)reader["DataDocumento"];
                    if (reader["NumeroDocumento"] != DBNull.Value) pn.NumeroDocumento = (String)reader["NumeroDocumento"];
                    if (reader["ProtocolloIva"] != DBNull.Value) pn.ProtocolloIva = (int)reader["ProtocolloIva"];
                    if (reader["ProtocolloIvaBis"] != DBNull.Value) pn.ProtocolloIvaBis = (int)reader["ProtocolloIvaBis"];
                    if (reader["ProtocolloCEEIva"] != DBNull.Value) pn.ProtocolloCEEIva = (int)reader["ProtocolloCEEIva"];
                    if (reader["ProtocolloCEEIvaBis"] != DBNull.Value) pn.ProtocolloCEEIvaBis = (int)reader["ProtocolloCEEIvaBis"];
                    if (reader["DataCompetenza"] != DBNull.Value) pn.DataCompetenza = (DateTime)reader["DataCompetenza"];
                    if (reader["TotaleRegistrazione"] != DBNull.Value) pn.TotaleRegistrazione = (decimal)reader["TotaleRegistrazione"];
                    if (reader["CodicePagamento"] != DBNull.Value) pn.CodicePagamento = (String)reader["CodicePagamento"];
                    if (reader["TipoContropartita"] != DBNull.Value) pn.TipoContropartita = (String)reader["TipoContropartita"];
                    if (reader["Contropartita"] != DBNull.Value) pn.Contropartita = (int)reader["Contropartita"];
                    if (reader["RegistroIva"] != DBNull.Value) pn.RegistroIva = (String)reader["RegistroIva"];
                    if (reader["swReverseCharge"] != DBNull.Value) pn.swReverseCharge = (bool)reader["swReverseCharge"];
                    if (reader["AggiornamentoIva"] != DBNull.Value) pn.AggiornamentoIva = (String)reader["AggiornamentoIva"];
                    if (reader["swIvaDifferita"] != DBNull.Value) pn.swIvaDifferita = (bool)reader["swIvaDifferita"];
                    if (reader["CompetenzaIVA"] != DBNull.Value) pn.CompetenzaIVA = (String)reader["CompetenzaIVA"];
                    if (reader["swAcquistiVentilazione"] != DBNull.Value) pn.swAcquistiVentilazione = (bool)reader["swAcquistiVentilazione"];
                    if (reader["SezionaleIVA"] != DBNull.Value) pn.SezionaleIVA = (int)reader["SezionaleIVA"];
                    // Only GetListaRegiva selects these columns. Reading them with swregistro
                    // false would throw, because the column is absent.
                    if (swregistro)
                    {
                        if (reader["DescrizioneRegistrazione"] != DBNull.Value) pn.DescrizioneRegistrazione = (String)reader["DescrizioneRegistrazione"];
                        if (reader["DataRegistroIva"] != DBNull.Value) pn.DataRegistroIva = (DateTime)reader["DataRegistroIva"];
                        if (reader["DataIncassoPagamento"] != DBNull.Value) pn.DataIncassoPagamento = (DateTime)reader["DataIncassoPagamento"];
                    }
                    // The entry is added when its first row is read, and its later rows only add
                    // VAT lines to pn.
                    listaPN.Add(pn);
                }
                // Every row, including the first of an entry, becomes one VAT line attached to the
                // current pn.
                var pniva = new LibreriaContabilita.Model.Primanotaiva();
                pniva.Id = (int)reader["Id"];
                pniva.IdPrimaNota = (int)reader["IdPrimaNota"];
                if (reader["CodiceIva"] != DBNull.Value) pniva.CodiceIva = ((string)reader["CodiceIva"]).ToUpper();
                if (reader["Imponibile"] != DBNull.Value) pniva.Imponibile = (decimal)reader["Imponibile"];
                if (reader["Imposta"] != DBNull.Value) pniva.Imposta = (decimal)reader["Imposta"];
                if (reader["IndetraibilitaIva"] != DBNull.Value) pniva.IndetraibilitaIva = (decimal)reader["IndetraibilitaIva"];
                if (reader["IndetraibilitaCosti"] != DBNull.Value) pniva.IndetraibilitaCosti = (decimal)reader["IndetraibilitaCosti"];
                if (reader["swOmaggio"] != DBNull.Value) pniva.swOmaggio = (bool)reader["swOmaggio"];
                if (swregistro && reader["swStampaBollato"] != DBNull.Value) pniva.swStampaBollato = (bool)reader["swStampaBollato"];
                // A null swOmaggio is stored as false, so consumers can test it without a null
                // check.
                if (!pniva.swOmaggio.HasValue) pniva.swOmaggio = false;
                // With the left join, an unknown VAT code leaves Aliquota at its default instead
                // of dropping the line.
                if (reader["Aliquota"] != DBNull.Value) pniva.Aliquota = (decimal)reader["Aliquota"];
                pn.ListaIva.Add(pniva);
            }
        }

        /// <summary>
        /// The VAT register of the year: every entry of the current company with VAT lines whose
        /// VAT-register date (tipo "RI", DataRegistroIva) or competence date (tipo "CO",
        /// DataCompetenza) falls in esercizio, each with its VAT lines in ListaIva and the
        /// register, section and VAT flags of its reason; idattivita 0 takes every activity.
        /// ListaConti is left empty. Ordered by registration date and number.
        /// </summary>
        public static ObservableCollection<LibreriaContabilita.Model.Primanota> GetListaRegiva(int esercizio, int idattivita, string tipo)
        {
            ObservableCollection<LibreriaContabilita.Model.Primanota> listaPN = new ObservableCollection<LibreriaContabilita.Model.Primanota>();
            // Any tipo other than "CO" selects DataRegistroIva. Only these two fixed column names
            // are ever put into the SQL text.
            string datacalcolo = tipo == "CO" ? "primanota.DataCompetenza" : "primanota.DataRegistroIva";
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string SelectString;
                SelectString = "select primanotaiva.Id, primanotaiva.IdPrimaNota, primanotaiva.CodiceIva, primanotaiva.Imponibile, primanotaiva.Imposta, primanotaiva.IndetraibilitaIva, primanotaiva.IndetraibilitaCosti, primanotaiva.swOmaggio, primanotaiva.swStampaBollato, ";
                SelectString += "primanota.Id as idpn, primanota.IdAzienda, primanota.IdAttivita, primanota.Esercizio, primanota.DataRegistrazione, primanota.NumeroRegistrazione, primanota.IdCausaleContabile, primanota.DescrizioneRegistrazione, ";
                SelectString += "primanota.DataDocumento, primanota.NumeroDocumento, primanota.ProtocolloIva, primanota.ProtocolloIvaBis, primanota.ProtocolloCEEIva, primanota.ProtocolloCEEIvaBis, primanota.DataCompetenza, ";
                SelectString += "primanota.DataRegistroIva, primanota.DataIncassoPagamento, primanota.TotaleRegistrazione, primanota.CodicePagamento, primanota.TipoContropartita, primanota.Contropartita, ";
                SelectString += "causalicontabili.SezionaleIVA, causalicontabili.swReverseCharge, ";
                SelectString += "causalicontabili.swIvaDifferita, causalicontabili.CompetenzaIVA, causalicontabili.swAcquistiVentilazione, ";
                SelectString += "modellicontabili.RegistroIVA, modellicontabili.AggiornamentoIva, ";
                SelectString += "codiciiva.Aliquota as Aliquota ";
                SelectString += "FROM primanotaiva ";
                SelectString += "inner join primanota on primanota.id = primanotaiva.IdPrimaNota ";
                SelectString += "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                SelectString += "inner join modellicontabili on modellicontabili.id = causalicontabili.IdModellicontabili ";
                SelectString += "LEFT OUTER join codiciiva on codiciiva.Codice = primanotaiva.CodiceIva ";
                SelectString += "where primanota.IdAzienda = @idazienda and ";
                // With idattivita 0 both the condition and its parameter are left out, so every
                // activity is included.
                if (idattivita != 0)
                    SelectString += "primanota.IdAttivita = @idattivita and ";
                // The range is half-open from the start of the year to the start of the next one,
                // so all of the last day of the year is included.
                SelectString += datacalcolo + " >= @datainizio and " + datacalcolo + " < @datafine ";
                // The lines of one entry must come together: a new entry starts when idpn changes.
                SelectString += "order by primanota.DataRegistrazione, primanota.NumeroRegistrazione, primanota.Id, primanotaiva.Id";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = SelectString;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int32));
                    if (idattivita != 0)
                        cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idattivita", idattivita, System.Data.DbType.Int32));
                    // For esercizio Y this passes the first of January of Y and of Y + 1 as the
                    // two bounds.
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datainizio", new DateTime(esercizio, 1, 1), System.Data.DbType.DateTime));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datafine", new DateTime(esercizio + 1, 1, 1), System.Data.DbType.DateTime));
                    db.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        // true also reads the register-only columns selected above. The ORDER BY
                        // keeps each entry's rows together, as LeggiRighePNIva requires.
                        LeggiRighePNIva(reader, listaPN, true);
                        reader.Close();
                    }
                }
            }
            return listaPN;
        }

        /// <summary>
        /// The purchase plafond of the year, month by month: ImportoUtilizzato is the taxable
        /// amount of the month's purchase-register VAT lines whose VAT code uses the plafond
        /// (PlafondAcquisti), by VAT-register date, credit notes (update "-", or TD04 with no
        /// update) subtracting. tipocalcoloplafond "S" (calendar) starts January from
        /// plafondannuo and each month from the residue of the one before; "M" (monthly) gives
        /// each month the plafond-building sales (PlafondVendite) of the twelve months before it
        /// less the purchases on the plafond in those months. ImportoResiduo is ImportoBudget less
        /// ImportoUtilizzato. Any other type (plafond not managed) gives an empty list.
        /// idattivita 0 takes every activity of the company.
        /// </summary>
        public static ObservableCollection<ListaPafond> GetPlafond(int esercizio, int idazienda, int idattivita, string tipocalcoloplafond, decimal? plafondannuo)
        {
            ObservableCollection<ListaPafond> lista = new ObservableCollection<ListaPafond>();
            // Any type other than "S" or "M" stops here, before the database is read.
            if (tipocalcoloplafond != "S" && tipocalcoloplafond != "M")
                return lista;

            // Signed taxable amounts by register ("A" purchases, "V" sales) and month.
            Dictionary<(string registro, DateTime mese), decimal> importi = new Dictionary<(string, DateTime), decimal>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                string SelectString;
                // Sums taxable amounts by year and month of the VAT-register date, by register, by
                // update sign and by document type. The sign is applied in code afterwards,
                // because AggiornamentoIva and TipoDocumento are grouped rather than summed over.
                SelectString = "select year(primanota.DataRegistroIva) as anno, month(primanota.DataRegistroIva) as mese, modellicontabili.RegistroIVA, modellicontabili.AggiornamentoIva, causalicontabili.TipoDocumento, ";
                SelectString += "sum(primanotaiva.Imponibile) as Imponibile ";
                SelectString += "FROM primanotaiva ";
                SelectString += "inner join primanota on primanota.id = primanotaiva.IdPrimaNota ";
                SelectString += "inner join causalicontabili on causalicontabili.id = primanota.IdCausaleContabile ";
                SelectString += "inner join modellicontabili on modellicontabili.id = causalicontabili.IdModellicontabili ";
                // This is an inner join, so lines whose code is not in codiciiva take no part in
                // the plafond.
                SelectString += "inner join codiciiva on codiciiva.Codice = primanotaiva.CodiceIva ";
                SelectString += "where primanota.IdAzienda = @idazienda and ";
                if (idattivita != 0)
                    SelectString += "primanota.IdAttivita = @idattivita and ";
                SelectString += "primanota.DataRegistroIva >= @datainizio and primanota.DataRegistroIva < @datafine and ";
                // Purchases count only with codes that use the plafond, and sales only with codes
                // that build it.
                SelectString += "((modellicontabili.RegistroIVA = 'A' and codiciiva.PlafondAcquisti > 0) or (modellicontabili.RegistroIVA = 'V' and codiciiva.PlafondVendite > 0)) ";
                SelectString += "group by year(primanota.DataRegistroIva), month(primanota.DataRegistroIva), modellicontabili.RegistroIVA, modellicontabili.AggiornamentoIva, causalicontabili.TipoDocumento";
                using (var cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = SelectString;
                    // Uses the idazienda argument rather than the current company, unlike the
                    // other queries here.
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", idazienda, System.Data.DbType.Int32));
                    if (idattivita != 0)
                        cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idattivita", idattivita, System.Data.DbType.Int32));
                    // The monthly plafond looks back twelve months, into the year before.
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datainizio", new DateTime(esercizio - 1, 1, 1), System.Data.DbType.DateTime));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datafine", new DateTime(esercizio + 1, 1, 1), System.Data.DbType.DateTime));
                    db.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // A group whose sum is null is skipped, so it adds no key to importi.
                            if (reader["Imponibile"] == DBNull.Value)
                                continue;
                            string aggiornamentoiva = reader["AggiornamentoIva"] != DBNull.Value ? (string)reader["AggiornamentoIva"] : null;
                            string tipodocumento = reader["TipoDocumento"] != DBNull.Value ? (string)reader["TipoDocumento"] : null;
                            int segno = 1;
                            // Makes credit notes subtract. A "-" update always flips the sign,
                            // while TD04 flips it only when the model sets no update, so an
                            // explicit "+" on a TD04 keeps it positive.
                            if (aggiornamentoiva == "-" || (tipodocumento == "TD04" && aggiornamentoiva == null))
                                segno = -1;
                            // The key is the register and the first day of the month. Groups that
                            // differ only in sign or document type fall on the same key.
                            var chiave = ((string)reader["RegistroIVA"], new DateTime((int)reader["anno"], (int)reader["mese"], 1));
                            // Adds into an existing total. For example, purchases of 1000 and a
                            // credit note of 200 in the same month leave 800 under ("A", first of
                            // that month).
                            importi.TryGetValue(chiave, out decimal importo);
                            importi[chiave] = importo + (decimal)reader["Imponibile"] * segno;
                        }
                        reader.Close();
                    }
                }
            }
            // The months are computed apart from the query, so CalcoloPlafond can also be called
            // with amounts built elsewhere.
            return CalcoloPlafond(esercizio, tipocalcoloplafond, plafondannuo, importi);
        }

        /// <summary>
        /// GetPlafond's months from the signed taxable amounts it read, by register and month.
        /// </summary>
        public static ObservableCollection<ListaPafond> CalcoloPlafond(int esercizio, string tipocalcoloplafond, decimal? plafondannuo, Dictionary<(string registro, DateTime mese), decimal> importi)
        {
            ObservableCollection<ListaPafond> lista = new ObservableCollection<ListaPafond>();
            // For "S", a null plafondannuo starts January at 0. For example, 10000 with 3000 used
            // in January leaves 7000 as February's budget.
            decimal residuo = plafondannuo ?? 0;
            // Always builds twelve months of esercizio. Any key outside the months the budget or
            // usage looks at is ignored.
            for (int mese = 1; mese <= 12; mese++)
            {
                DateTime iniziomese = new DateTime(esercizio, mese, 1);
                ListaPafond plafond = new ListaPafond();
                plafond.Mese = mese;
                plafond.DescrizioneMese = InfoGlobali.DescrizioneMese(mese);
                // For "M", the budget of March of year Y covers the keys from March of Y - 1 up to
                // but not including March of Y. It is sales minus purchases on the plafond in
                // those twelve months, already signed.
                if (tipocalcoloplafond == "S")
                    plafond.ImportoBudget = residuo;
                else
                    plafond.ImportoBudget = importi.Where(x => x.Key.registro == "V" && x.Key.mese >= iniziomese.AddMonths(-12) && x.Key.mese < iniziomese).Sum(x => x.Value)
                                          - importi.Where(x => x.Key.registro == "A" && x.Key.mese >= iniziomese.AddMonths(-12) && x.Key.mese < iniziomese).Sum(x => x.Value);
                // Only the month's own purchase total counts as used. A month with no key uses 0.
                importi.TryGetValue(("A", iniziomese), out decimal utilizzato);
                plafond.ImportoUtilizzato = utilizzato;
                // The residue is not clamped, so overuse shows as a negative amount.
                plafond.ImportoResiduo = plafond.ImportoBudget - plafond.ImportoUtilizzato;
                // Only the "S" budget reads residuo. For "M" each month's budget is computed again
                // from importi.
                residuo = plafond.ImportoResiduo;
                lista.Add(plafond);
            }
            return lista;
        }

        /// <summary>
        /// Appends to listapn an EU-registration copy of each entry that has a CEE protocol,
        /// flagged with swRegistrazioneCEE. Copies of reverse-charge entries keep only the lines
        /// whose VAT code has AutofatturaReverseCharge. Other entries keep every line.
        /// </summary>
        public static ObservableCollection<LibreriaContabilita.Model.Primanota> PNCee(ObservableCollection<LibreriaContabilita.Model.Primanota> listapn)
        {
            //prima nota con protocollo Cee diverso da 0
            ObservableCollection<LibreriaContabilita.Model.Primanota> listapnCee = new ObservableCollection<LibreriaContabilita.Model.Primanota>(listapn.Where(x => x.ProtocolloCEEIva.IsNullOrZero() == false));
            // Enumerates the filtered snapshot and not listapn itself, because listapn grows
            // inside the loop. Enumerating it directly would throw.
            foreach (var item in listapnCee)
            {//copia pn in cee
                LibreriaContabilita.Model.Primanota liq = new LibreriaContabilita.Model.Primanota();
                // Copies the entry's properties into the new object, and the flag below then marks
                // it as the EU registration.
                GestioneDB.CopiaProprieta(item, liq);
                liq.swRegistrazioneCEE = true;
                // The copy gets bridator own list, but the VAT line objects in it are the same
                // instances as in the original entry. Changing a line through either entry affects
                // both.
                liq.ListaIva = new ObservableCollection<Primanotaiva>();
                foreach (var itemiva in item.ListaIva)
                {
                    // Looks up the line's code, but its AutofatturaReverseCharge is read only when
                    // the entry is reverse charge.
                    var codiciiva = ArchiviProvider.GetCodiciIva(itemiva.CodiceIva);
                    //esclude l'iva se reverse charge con codice non per autofattura
                    if (!(item.swReverseCharge == true && codiciiva.AutofatturaReverseCharge))
                    {
                        // Reached when the entry is not reverse charge, or when it is but the code
                        // has no self-invoice flag. Only the first case adds the line.
                        if (item.swReverseCharge.HasValue == false || item.swReverseCharge == false)
                        {
                            liq.ListaIva.Add(itemiva);
                        }
                    }
                    else
                    {
                        // Reverse-charge lines with a self-invoice code are kept in the EU copy.
                        liq.ListaIva.Add(itemiva);
                    }
                }
                // Copies go to the end of listapn, after any ordering the caller applied.
                listapn.Add(liq);
            }
            // Returns the same collection that was passed in, now also holding the copies.
            return listapn;
        }
    }
}
