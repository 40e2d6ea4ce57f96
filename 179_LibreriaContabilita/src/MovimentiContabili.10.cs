/*
 * Static data-access routines for the accounting side: cost allocations of journal lines, account
 * balances, withholding certifications with their tributes, and the e-invoice detail rows of an
 * entry. Every method opens its own LibreriaDBContext, disposes it before returning, and writes
 * through GestioneDB.Salvadati. The save methods share one pattern: Id 0 inserts a new entity, and
 * any other Id loads the stored row and overwrites it with CopiaProprieta. Balances come from
 * CalcoloSaldi, which gathers journal lines, or pieces of lines split by their allocations, and
 * passes each to AggiornaSaldi, the single place where the model's sign and kind move the totals.
 * The allocation amounts written by AggiornaCosti are the ones CalcoloSaldi later splits lines by.
 */
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using Libreria;
using Microsoft.EntityFrameworkCore;
using Microsoft.EntityFrameworkCore.Metadata.Internal;
using Libreria.Model;
using LibreriaContabilita.Model;
using System.Collections.ObjectModel;
using Libreria.DataContext;
using GestioneAnagrafica;

namespace LibreriaContabilita
{
    public static partial class MovimentiContabili
    {

        /// <summary>
        /// Upserts the allocation row of a journal line for one centre, contract and site triple.
        /// The row is found by the line's Id together with all three ids, so one line can hold one
        /// row for each distinct triple, and the row's amount is rewritten from the line on every
        /// call.
        /// </summary>
        public static void AggiornaCosti(Primanotaconti ContoCorrente, int? idcentrocosto, int? idappaltocommessa, int? idcantiere)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                bool exist = true;
                movimenticosti entryd = null;
                var query = DNROC.movimenticosti;

                // A different triple on the same line never matches here, so it yields a second
                // row instead of replacing the first.
                entryd = query.FirstOrDefault(z => z.IdPrimaNotaConti == ContoCorrente.Id && 
                                                    z.IdCentroCosto == idcentrocosto && z.IdAppaltoCommessa==idappaltocommessa && z.IdCantiere==idcantiere);


                if (entryd == null)
                {
                    exist = false;
                    entryd = new movimenticosti();
                    entryd.IdCentroCosto = idcentrocosto;
                    entryd.IdAppaltoCommessa = idappaltocommessa;
                    entryd.IdCantiere = idcantiere;
                    entryd.IdPrimaNotaConti = ContoCorrente.Id;
                }

                // The stored amount is the line's debit when that is neither null nor zero,
                // otherwise its credit, with no sign. CalcoloSaldi puts it back on the side chosen
                // by the same test. For example, ImportoDare 0 and ImportoAvere 250 store 250.
                if (!FunzioniNumeriche.IsNullOrZero(ContoCorrente.ImportoDare)) entryd.Importo = (decimal)ContoCorrente.ImportoDare; else entryd.Importo = (decimal)ContoCorrente.ImportoAvere;

                // Only a new row is added, because an existing one is already tracked by this
                // context and the assignment above is enough for the save to update it.
                if (!exist) DNROC.movimenticosti.Add(entryd);
                GestioneDB.Salvadati(DNROC);

            } //using
        }

        /// <summary>
        /// The cost-centre allocations of the journal lines of the current company's entries of
        /// this year, each copied into a new Movimenticosti (a null amount reads 0).
        /// </summary>
        public static ObservableCollection<Movimenticosti> LeggiCostiEsercizio(int esercizio)
        {
            ObservableCollection<Movimenticosti> lista = new ObservableCollection<Movimenticosti>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // Joining up to the entry is what makes the company and year filter possible; an
                // allocation whose line or entry is missing drops out of the inner joins.
                var righe = (from Tcosti in DNROC.movimenticosti
                             join Tpnc in DNROC.primanotaconti on Tcosti.IdPrimaNotaConti equals Tpnc.Id
                             join Tpn in DNROC.primanota on Tpnc.IdPrimaNota equals Tpn.Id
                             where Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente && Tpn.Esercizio == esercizio
                             select Tcosti).ToList();
                foreach (var riga in righe)
                {
                    // Each row is copied into a new object, so the list handed back holds no
                    // entity of the context disposed below.
                    Movimenticosti costo = new Movimenticosti();
                    GestioneDB.CopiaProprieta(riga, costo);
                    lista.Add(costo);
                }
            }
            return lista;
        }

        /// <summary>
        /// Saves one allocation. Id 0 inserts a new row; any other Id loads the stored row and
        /// overwrites its properties from itemdarec.
        /// </summary>
        public static void AggiornaCosti(Movimenticosti itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                movimenticosti entryd = null;


                if (itemdarec.Id == 0)
                {
                    entryd = new movimenticosti();
                }
                else
                {
                    entryd = DNROC.movimenticosti.FirstOrDefault(z => z.Id == itemdarec.Id);
                }

                itemdarec.CopiaProprieta(entryd);

                if (itemdarec.Id == 0) DNROC.movimenticosti.Add(entryd);
                var esito = GestioneDB.Salvadati(DNROC);
                // The generated Id is written back only after a successful save, so a later call
                // with the same object updates that row instead of inserting another.
                if (esito) itemdarec.Id = entryd.Id;

            } //using
        }

        /// <summary>
        /// Deletes the allocation carrying CostoCorrente's Id. An Id with no row changes nothing,
        /// and no save is made.
        /// </summary>
        public static void CancellaCosti(Movimenticosti CostoCorrente)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                movimenticosti entryd = DNROC.movimenticosti.FirstOrDefault(z => z.Id == CostoCorrente.Id);
                if (entryd != null)
                {
                    DNROC.movimenticosti.Remove(entryd);
                    GestioneDB.Salvadati(DNROC);
                }
            }

        }

        /// <summary>
        /// Removes the tribute whose origin is id with origin code "C", the same pair
        /// GetCertificazione looks up with an entry id. Only the first match is removed, and
        /// finding none is a no-op.
        /// </summary>
        public static void CancellaTributo(int id)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                tributi entryd = DNROC.tributi.FirstOrDefault(z => z.IdProvenienza == id && z.Provenienza=="C");
                if (entryd!=null)
                {
                    DNROC.tributi.Remove(entryd);
                    GestioneDB.Salvadati(DNROC);
                }
                
            }

        }

        /// <summary>
        /// Applies one debit and credit pair to saldoconto, with the factor taken from the model's
        /// update code: "+" adds, "-" subtracts, and any other code gives 0, so that line leaves
        /// every total unchanged.
        /// </summary>
        private static void AggiornaSaldi(SaldiContabili saldoconto, string AggiornamentoPco, string TipoCausale, decimal? importodare, decimal? importoavere)
        {

            // A null update code, or a model kind of BC or PP, skips the line entirely.
            if (AggiornamentoPco != null && (TipoCausale != "BC" && TipoCausale != "PP"))
            {

                int aggiornamento = 0;
                switch (AggiornamentoPco)
                {
                    case "+":
                        aggiornamento = 1;
                        break;

                    case "-":
                        aggiornamento = -1;
                        break;
                }

                // Null amounts count as 0.
                decimal DarePrNota = 0;
                decimal AverePrNota = 0;
                if (importodare.HasValue) DarePrNota = importodare.Value;
                if (importoavere.HasValue) AverePrNota = importoavere.Value;
                    

                // An opening model (BA) moves only Apertura, by debit minus credit; for example,
                // avere 50 under "+" lowers Apertura by 50. Every other kind moves Dare and Avere
                // separately; for example, dare 100 under "-" lowers Dare by 100.
                if (TipoCausale == "BA")
                    saldoconto.Apertura +=  (DarePrNota - AverePrNota)*aggiornamento;
                else
                {
                    saldoconto.Dare += DarePrNota * aggiornamento;
                    saldoconto.Avere += AverePrNota * aggiornamento;
                }

            }

        }

        /// <summary>
        /// The balance of one account (tipoconto and idscheda of the journal lines) in the activity
        /// and year, from the entries registered up to alladata: each line moves it by the
        /// update sign and the kind of its reason's model (AggiornaSaldi).
        /// </summary>
        public static SaldiContabili CalcoloSaldi(int? idattivita, int esercizio, string tipoconto, int idscheda, DateTime alladata)
        {
            // The identity fields are set before the query, so an account with no lines still
            // comes back labelled, holding only the totals it started with.
            SaldiContabili saldoconto = new SaldiContabili();
            saldoconto.IdAttivita = idattivita;
            saldoconto.Esercizio = esercizio;
            saldoconto.TipoConto = tipoconto;
            saldoconto.IdConto = idscheda;
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The inner joins down to the model drop any line whose entry has no reason or
                // whose reason has no model. Here the filter is on activity alone, not on the
                // company.
                var righe = (from Tpnc in DNROC.primanotaconti
                             join Tpn in DNROC.primanota on Tpnc.IdPrimaNota equals Tpn.Id
                             join Tcau in DNROC.causalicontabili on Tpn.IdCausaleContabile equals Tcau.Id
                             join Tmod in DNROC.modellicontabili on Tcau.IdModellicontabili equals Tmod.Id
                             where Tpn.IdAttivita == idattivita && Tpn.Esercizio == esercizio && Tpn.DataRegistrazione <= alladata
                                && Tpnc.TipoConto == tipoconto && Tpnc.IdScheda == idscheda
                             select new { Tpnc.ImportoDare, Tpnc.ImportoAvere, Tmod.AggiornamentoPco, Tmod.TipoModello, Tpn.DataRegistrazione }).ToList();
                foreach (var riga in righe)
                {
                    AggiornaSaldi(saldoconto, riga.AggiornamentoPco, riga.TipoModello, riga.ImportoDare, riga.ImportoAvere);
                    // UltimaRegistrazione ends up holding the latest registration date among the
                    // lines read.
                    if (riga.DataRegistrazione > saldoconto.UltimaRegistrazione)
                        saldoconto.UltimaRegistrazione = riga.DataRegistrazione;
                }
            }
            return saldoconto;
        }

        /// <summary>
        /// The balances of every account moved in the year esercizio of the current company, one
        /// SaldiContabili a TipoConto and IdConto, from the journal lines (with an account) of the
        /// entries dated from dataInizio to dataFine; each line moves its balance as in the
        /// one-account form (AggiornaSaldi). idattivita null or 0 takes every activity. confermatoProvvisorio picks
        /// the date that places an entry in the period: "R" the registration date, "D" the
        /// document date (the registration date where the entry has none); with criterioCassa the
        /// collection or payment date wins where the entry has one. idCentroCosto,
        /// idAppaltoCommessa and idCantiere, when given, keep only the amounts allocated to them
        /// (movimenticosti); aggiornaScadenze true gives one balance an account and allocation
        /// (the part of a line allocated to none stays with no centre), so that the year's closing
        /// can close them centre by centre. A general-ledger account (G) carries its card's Tipo
        /// (E, P, O) in TipoSottoconto.
        /// </summary>
        public static ObservableCollection<SaldiContabili> CalcoloSaldi(int? idattivita = null, int esercizio = 0, DateTime dataInizio = default, DateTime dataFine = default,
            int? idCentroCosto = null, int? idAppaltoCommessa = null, int? idCantiere = null, string confermatoProvvisorio = "R", bool aggiornaScadenze = false, bool criterioCassa = false)
        {
            // lista keeps balances in the order their keys are first met; perchiave finds the
            // balance a piece belongs to.
            ObservableCollection<SaldiContabili> lista = new ObservableCollection<SaldiContabili>();
            Dictionary<string, SaldiContabili> perchiave = new Dictionary<string, SaldiContabili>();
            // A filter id of 0 counts as no filter, the same as null.
            bool swfiltrocosti = !idCentroCosto.IsNullOrZero() || !idAppaltoCommessa.IsNullOrZero() || !idCantiere.IsNullOrZero();
            // An activity of 0 is turned into null, which drops the activity condition from both
            // queries.
            int? attivita = idattivita.IsNullOrZero() ? null : idattivita;

            // Any value other than "D" selects the registration date. With "D" and criterioCassa,
            // the expression becomes isnull(DataIncassoPagamento, isnull(DataDocumento,
            // DataRegistrazione)), so the first date present wins.
            string datacalcolo = confermatoProvvisorio == "D" ? "isnull(primanota.DataDocumento, primanota.DataRegistrazione)" : "primanota.DataRegistrazione";
            if (criterioCassa)
                datacalcolo = "isnull(primanota.DataIncassoPagamento, " + datacalcolo + ")";

            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The allocations are read only when a filter or the split asks for them.
                ILookup<int, movimenticosti> costi = null;
                // The lookup is keyed by journal line Id; indexing a line with no allocations
                // gives an empty sequence, not an error.
                if (swfiltrocosti || aggiornaScadenze)
                    costi = (from Tcosti in DNROC.movimenticosti
                             join Tpnc in DNROC.primanotaconti on Tcosti.IdPrimaNotaConti equals Tpnc.Id
                             join Tpn in DNROC.primanota on Tpnc.IdPrimaNota equals Tpn.Id
                             where Tpn.IdAzienda == InfoGlobali.IdAziendaCorrente && Tpn.Esercizio == esercizio && (attivita == null || Tpn.IdAttivita == attivita)
                             select Tcosti).ToList().ToLookup(x => x.IdPrimaNotaConti);

                // Only the date expression, built from fixed text above, is concatenated into the
                // SQL; every value goes in as a parameter.
                string sqlquery = "select primanotaconti.Id, primanotaconti.TipoConto, primanotaconti.IdScheda, primanotaconti.ImportoDare, primanotaconti.ImportoAvere, ";
                sqlquery += "primanota.DataRegistrazione, modellicontabili.AggiornamentoPco, modellicontabili.TipoModello, schedecontabili.Tipo as TipoSottoconto ";
                sqlquery += "from primanotaconti ";
                sqlquery += "inner join primanota on primanota.Id = primanotaconti.IdPrimaNota ";
                sqlquery += "inner join causalicontabili on causalicontabili.Id = primanota.IdCausaleContabile ";
                sqlquery += "inner join modellicontabili on modellicontabili.Id = causalicontabili.IdModellicontabili ";
                // The left join keeps lines that are not general ledger (G), with TipoSottoconto
                // null for them.
                sqlquery += "left outer join schedecontabili on primanotaconti.TipoConto = 'G' and schedecontabili.Id = primanotaconti.IdScheda ";
                // IdScheda 0 marks a line with no account, and such lines are left out.
                sqlquery += "where primanota.IdAzienda = @idazienda and primanota.Esercizio = @esercizio and primanotaconti.IdScheda <> 0 and ";
                if (attivita != null)
                    sqlquery += "primanota.IdAttivita = @idattivita and ";
                // Both period bounds are inclusive.
                sqlquery += datacalcolo + " >= @datainizio and " + datacalcolo + " <= @datafine";

                using (var cmd = DNROC.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sqlquery;
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idazienda", InfoGlobali.IdAziendaCorrente, System.Data.DbType.Int16));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@esercizio", esercizio, System.Data.DbType.Int32));
                    if (attivita != null)
                        cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@idattivita", attivita, System.Data.DbType.Int32));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datainizio", dataInizio, System.Data.DbType.DateTime));
                    cmd.Parameters.Add(Libreria.Varie.ImpostaParametro("@datafine", dataFine, System.Data.DbType.DateTime));
                    // The timeout is 600 seconds.
                    cmd.CommandTimeout = 600;
                    // A command created on the raw connection is not opened by EF, so the
                    // connection is opened here; the context closes it when it is disposed.
                    DNROC.Database.OpenConnection();
                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            decimal? dare = reader["ImportoDare"] != DBNull.Value ? (decimal?)reader["ImportoDare"] : null;
                            decimal? avere = reader["ImportoAvere"] != DBNull.Value ? (decimal?)reader["ImportoAvere"] : null;
                            string tipoconto = (string)reader["TipoConto"];
                            int idconto = (int)reader["IdScheda"];

                            // The line in pieces: one for each allocation of the line, on the
                            // line's side (debit when it has a debit, as AggiornaCosti stores it),
                            // and what no allocation covers with no centre.
                            var pezzi = new List<(int? cc, int? ac, int? cant, decimal? dare, decimal? avere)>();
                            // Without the lookup, the whole line is a single piece with no
                            // allocation.
                            if (costi == null)
                                pezzi.Add((null, null, null, dare, avere));
                            else
                            {
                                // The side is chosen by the same test AggiornaCosti uses when it
                                // stores the amount.
                                bool latodare = !FunzioniNumeriche.IsNullOrZero(dare);
                                decimal allocato = 0;
                                foreach (var costo in costi[(int)reader["Id"]])
                                {
                                    decimal importo = costo.Importo ?? 0;
                                    allocato += importo;
                                    pezzi.Add((costo.IdCentroCosto, costo.IdAppaltoCommessa, costo.IdCantiere, latodare ? importo : null, latodare ? null : importo));
                                }
                                // For example, a debit line of 1000 with allocations of 600 to
                                // centre 5 and 300 to centre 7 gives the pieces 600 and 300 plus a
                                // remainder of 100 with no centre. A credit on a debit line stays
                                // whole in the remainder.
                                decimal restodare = (dare ?? 0) - (latodare ? allocato : 0);
                                decimal restoavere = (avere ?? 0) - (latodare ? 0 : allocato);
                                // A zero remainder adds no piece. An over-allocation leaves a
                                // negative remainder, which is still added.
                                if (restodare != 0 || restoavere != 0)
                                    pezzi.Add((null, null, null, restodare, restoavere));
                            }

                            foreach (var pezzo in pezzi)
                            {
                                // A piece is dropped when any filter that is set differs from its
                                // id, so a remainder piece, which has no ids, never passes a set
                                // filter.
                                if (swfiltrocosti && ((!idCentroCosto.IsNullOrZero() && pezzo.cc != idCentroCosto)
                                    || (!idAppaltoCommessa.IsNullOrZero() && pezzo.ac != idAppaltoCommessa)
                                    || (!idCantiere.IsNullOrZero() && pezzo.cant != idCantiere)))
                                    continue;

                                // Null ids concatenate as empty text: centre 5 on account G 42
                                // gives "G|42|5||", and its unallocated remainder gives "G|42|||".
                                string chiave = tipoconto + "|" + idconto;
                                if (aggiornaScadenze)
                                    chiave += "|" + pezzo.cc + "|" + pezzo.ac + "|" + pezzo.cant;
                                if (!perchiave.TryGetValue(chiave, out SaldiContabili saldoconto))
                                {
                                    saldoconto = new SaldiContabili();
                                    saldoconto.IdAzienda = InfoGlobali.IdAziendaCorrente ?? 0;
                                    saldoconto.IdAttivita = attivita;
                                    saldoconto.Esercizio = esercizio;
                                    saldoconto.TipoConto = tipoconto;
                                    saldoconto.IdConto = idconto;
                                    // TipoSottoconto comes from the first row met for the key.
                                    if (reader["TipoSottoconto"] != DBNull.Value)
                                        saldoconto.TipoSottoconto = (string)reader["TipoSottoconto"];
                                    // In the split, a balance carries its piece's allocation;
                                    // otherwise it carries the filter values it was asked for.
                                    saldoconto.IdCentroCosto = aggiornaScadenze ? pezzo.cc : idCentroCosto;
                                    saldoconto.IdAppaltoCommessa = aggiornaScadenze ? pezzo.ac : idAppaltoCommessa;
                                    saldoconto.IdCantiere = aggiornaScadenze ? pezzo.cant : idCantiere;
                                    perchiave.Add(chiave, saldoconto);
                                    lista.Add(saldoconto);
                                }

                                string aggiornamentopco = reader["AggiornamentoPco"] != DBNull.Value ? (string)reader["AggiornamentoPco"] : null;
                                string tipomodello = reader["TipoModello"] != DBNull.Value ? (string)reader["TipoModello"] : null;
                                AggiornaSaldi(saldoconto, aggiornamentopco, tipomodello, pezzo.dare, pezzo.avere);
                                // The latest date is always the registration date, even when the
                                // period was chosen by the document or payment date.
                                DateTime dataregistrazione = (DateTime)reader["DataRegistrazione"];
                                if (dataregistrazione > saldoconto.UltimaRegistrazione)
                                    saldoconto.UltimaRegistrazione = dataregistrazione;
                            }
                        }
                        reader.Close();
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// The Enasarco already booked in the certifications of this company, Enasarco year and
        /// counterpart, leaving out the certification idcertificazione (the one being saved).
        /// </summary>
        public static decimal TotaleEneasarco(int idazienda, int esercizio, int idcertificazione, int? idclifor)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // The ?? 0 gives 0 wherever the sum comes back null, for example when no other
                // certification matches.
                return DNROC.certificazioni
                    .Where(x => x.IdAzienda == idazienda && x.EsercizioEnasarco == esercizio && x.IdClifor == idclifor && x.Id != idcertificazione)
                    .Sum(x => x.Enasarco) ?? 0;
            }
        }
        /// <summary>
        /// Reads one certification, by entry id or by its own id, and sets swTributoUtilizzato to
        /// true when its tribute already has usage rows.
        /// </summary>
        public static Certificazioni GetCertificazione(int id, string tipo)
        {
            // When nothing matches, this new object is returned as it is, and its Id decides below
            // whether any tributes are read.
            Certificazioni certificazione = new Certificazioni();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var Mcert = from Tcert in DNROC.certificazioni
                                 select new { cert = Tcert };

                // Type "C" (from the accounts: every caller passes an entry's id) searches by the
                // entry id; every other value, null included, searches by the certificate id.
                switch (tipo)
                {
                    //ID Primanota
                    case "C":
                        Mcert = Mcert.Where(x => x.cert.IdPrimaNota == id);
                        break;
                    //ID
                    default:
                        Mcert = Mcert.Where(x => x.cert.Id == id);
                        break;
                }

                // Only the first match is copied; the break ends the loop after it.
                foreach (var cert in Mcert)
                {
                    cert.cert.CopiaProprieta(certificazione);
                    // The flag is cleared before the tribute check, so it reflects only what is
                    // found below.
                    certificazione.swTributoUtilizzato = false;
                    break;
                }

                // Tributes are looked up only for a certificate that was found, using bridator entry id
                // as origin.
                if (certificazione.Id != 0)
                {
                    // Each tribute comes with the list of its usage rows.
                    var Mtributi = from Ttributo in DNROC.tributi
                                   where Ttributo.IdProvenienza == certificazione.IdPrimaNota && Ttributo.Provenienza == "C"
                                   select new
                                   {
                                       Ttributo,
                                       utilizzo = DNROC.tributiutilizzo.Where(Tutilizzo => Tutilizzo.IdTributi == Ttributo.Id).ToList()
                                   };

                    var ListaTributi = Mtributi.ToList();
                    // Only the first tribute decides: the flag turns true when that tribute has at
                    // least one usage row.
                    foreach (var trib in ListaTributi)
                    {
                        foreach (var precu in trib.utilizzo)
                        {
                            certificazione.swTributoUtilizzato = true;
                        }
                        break;
                    }

                }



            } //Using

            return certificazione;
        }

        /// <summary>
        /// Saves one certification with the same insert-or-update pattern as the allocation save:
        /// Id 0 inserts, any other Id overwrites the stored row.
        /// </summary>
        public static void AggiornaCertificazione(Certificazioni itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                certificazioni entryd = null;


                if (itemdarec.Id == 0)
                {
                    entryd = new certificazioni();
                }
                else
                {
                    entryd = DNROC.certificazioni.FirstOrDefault(z => z.Id == itemdarec.Id);
                }

                itemdarec.CopiaProprieta(entryd);

                if (itemdarec.Id == 0) DNROC.certificazioni.Add(entryd);
                var esito = GestioneDB.Salvadati(DNROC);
                // After a successful insert, the new Id goes back into itemdarec, so a repeat save
                // updates the row.
                if (esito) itemdarec.Id = entryd.Id;

            } //using

        }

        /// <summary>
        /// Deletes the certification with this id; an id with no row is a no-op. Its tributes are
        /// not touched here.
        /// </summary>
        public static void CancellaCertificazione(int idcertificazione)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                certificazioni entryd = DNROC.certificazioni.FirstOrDefault(z => z.Id == idcertificazione);
                if (entryd!=null)
                {
                    DNROC.certificazioni.Remove(entryd);
                    GestioneDB.Salvadati(DNROC);
                }
                
            }

        }


        /// <summary>
        /// Saves one e-invoice detail row: Id 0 inserts, any other Id overwrites the stored row.
        /// </summary>
        public static void AggiornaDettaglioFE(Primanotadettagliofe itemdarec)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                primanotadettagliofe entryd = null;


                if (itemdarec.Id == 0)
                {
                    entryd = new primanotadettagliofe();
                }
                else
                {
                    entryd = DNROC.primanotadettagliofe.FirstOrDefault(z => z.Id == itemdarec.Id);
                }

                itemdarec.CopiaProprieta(entryd);

                if (itemdarec.Id == 0) DNROC.primanotadettagliofe.Add(entryd);
                // Unlike the other save methods here, the generated Id is not copied back into
                // itemdarec.
                GestioneDB.Salvadati(DNROC);

            } //using
        }

        /// <summary>
        /// Returns copies of all the e-invoice detail rows of entry idprimanota, empty when it has
        /// none.
        /// </summary>
        public static ObservableCollection<Primanotadettagliofe> LeggiDettaglioFE(int idprimanota)
        {
            ObservableCollection<Primanotadettagliofe> listadettagli = new ObservableCollection<Primanotadettagliofe>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var Mfe = from Tfe in DNROC.primanotadettagliofe
                          where Tfe.IdPrimaNota == idprimanota
                          select new
                          {
                              fe = Tfe
                          };

                var Listafe = Mfe.ToList();

                foreach (var r in Listafe)
                {
                    Primanotadettagliofe fe = new Primanotadettagliofe();
                    r.fe.CopiaProprieta(fe);
                    listadettagli.Add(fe);
                }
            }

            return listadettagli;
        }

        /// <summary>
        /// Marks every detail row of the entry for removal and deletes them all in one save; an
        /// entry with no rows saves no change.
        /// </summary>
        public static void CancellaDettaglioFE(int idprimanota)
        {
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                var lista = DNROC.primanotadettagliofe.Where(x => x.IdPrimaNota == idprimanota);
                foreach (var dele in lista)
                {
                    DNROC.primanotadettagliofe.Remove(dele);
                }


                GestioneDB.Salvadati(DNROC);
            }
        }
    }
}
