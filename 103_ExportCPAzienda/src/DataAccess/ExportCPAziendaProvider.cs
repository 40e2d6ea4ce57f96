/*
 * Reads accounting data through LibreriaDBContext and turns it into the view-model collections
 * used by the export. Most methods open a short-lived context, walk one table and hand each row
 * with a fresh model instance to GestioneDB.CopiaProprieta. CercaClifor runs raw SQL and returns
 * ids in a fixed-size array. CalcoloSaldi feeds joined journal rows into SommaSaldi, which folds
 * them into one SaldiContabili for each account through AggiornaSaldi. LeggiPartite loads partite
 * with their due dates and movements, then runs CalcoloTotaliScadenze to fill the paid and
 * outstanding totals before splitting the outstanding part into taxable and tax.
 */
using Libreria.DataContext;
using Libreria;
using Microsoft.EntityFrameworkCore;
using System.Collections.ObjectModel;
using System.Data;
using Libreria.Model;
using static Libreria.PartiteAperte;
using static Libreria.GestioneDB;
using ExportCPAzienda.Model;

namespace ExportCPAzienda.DataAccess
{
    /// <summary>
    /// Holds no state, so each call opens and disposes its own database context.
    /// </summary>
    public class ExportCPAziendaProvider
    {
        public ExportCPAziendaProvider() { }

        /// <summary>
        /// Reads every company with bridator anagrafica and builds a flat view model for it.
        /// </summary>
        public ObservableCollection<Aziende> CaricaAziende()
        {
            // Stays empty when the aziende table has no rows.
            ObservableCollection<Aziende> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {
                // Include loads the related anagrafica in the same query, because every field but
                // Id, Codice and Studio is read from it.
                var DatiAzienda = from x in Db.aziende.Include("anagrafica")
                                  select x;

                foreach (var item in DatiAzienda)
                {
                    Aziende nuovo = new();

                    nuovo.Id = (int)item.Id;
                    nuovo.Codice = item.Codice;
                    nuovo.RagionprineVane = item.anagrafica.RagionprineVane;
                    nuovo.CodiceFiscale = item.anagrafica.CodiceFiscale;
                    nuovo.PartitaIva = item.anagrafica.PartitaIva;

                    // A null or empty internal description falls back to RagionprineVane, so
                    // DescrizioneInterna is filled whenever that name is.
                    if (string.IsNullOrEmpty(item.anagrafica.DescrizioneInterna))
                        nuovo.DescrizioneInterna = item.anagrafica.RagionprineVane;
                    else
                        nuovo.DescrizioneInterna = item.anagrafica.DescrizioneInterna;

                    nuovo.IdAnagrafica = item.anagrafica.Id;
                    nuovo.IdStudio = item.Studio;

                    Risposta.Add(nuovo);
                }
            }

            return Risposta;
        }

        internal ObservableCollection<Settoriattivita> GetSettoriAttivita()
        {
            // The same pattern repeats in the four methods below: one query over a whole table,
            // with no filter, and one new model object for each row.
            ObservableCollection<Settoriattivita> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {
                foreach (var settoreAttivita in Db.settoriattivita)
                {
                    Settoriattivita settore = new();

                    // Receives the entity read from settoriattivita and the new model object, in
                    // that order.
                    GestioneDB.CopiaProprieta(settoreAttivita, settore);

                    Risposta.Add(settore);
                }
            }

            return Risposta;
        }

        internal ObservableCollection<Anagrafica> GetAnagrafica()
        {
            ObservableCollection<Anagrafica> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {
                foreach (var anagrafica in Db.anagrafica)
                {
                    Anagrafica anag = new();

                    GestioneDB.CopiaProprieta(anagrafica, anag);

                    Risposta.Add(anag);
                }
            }

            return Risposta;
        }

        internal ObservableCollection<Clifor> GetClienti()
        {
            ObservableCollection<Clifor> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {
                foreach (var dati in Db.clifor)
                {
                    Clifor cliente = new();

                    GestioneDB.CopiaProprieta(dati, cliente);

                    Risposta.Add(cliente);
                }
            }

            return Risposta;
        }

        internal ObservableCollection<Referenti> GetReferenti()
        {
            ObservableCollection<Referenti> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {
                foreach (var dati in Db.referenti)
                {
                    Referenti referente = new();

                    GestioneDB.CopiaProprieta(dati, referente);

                    Risposta.Add(referente);
                }
            }

            return Risposta;
        }

        internal ObservableCollection<Schedecontabili> GetSottoconti()
        {
            ObservableCollection<Schedecontabili> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {
                foreach (var sottoconto in Db.schedecontabili)
                {
                    Schedecontabili sottoCont = new();

                    GestioneDB.CopiaProprieta(sottoconto, sottoCont);

                    Risposta.Add(sottoCont);
                }
            }

            return Risposta;
        }

        /// <summary>
        /// Collects the ids of clifor rows linked to the given company, either through journal
        /// lines or through warehouse movements of the given type. For type "C" it also adds rows
        /// listed in clientiinterno.
        /// </summary>
        internal int[] CercaClifor(string tipoconto, int idazienda)
        {
            // The result always has 9999 slots, whatever the row count; ids fill it from index 0
            // and the slots after the last id keep the value 0.
            int[] Lista = new int[9999];
            int i = 0;

            using (var Db = new LibreriaDBContext())
            {
                using (var cmd = Db.Database.GetDbConnection().CreateCommand())
                {
                    string str = string.Empty;

                    str += "select Id from clifor ";
                    str += "where id in ";
                    str += "(select IdSchedaClifor from primanotaconti ";
                    str += "inner join primanota on primanota.Id = primanotaconti.IdPrimaNota ";
                    // The single @tipo parameter is matched against primanotaconti.TipoConto here
                    // and against documentimagazzino.TipoRichiesta below.
                    str += "where primanotaconti.IdSchedaClifor = clifor.Id and primanotaconti.TipoConto = @tipo and primanota.IdAzienda = @idazienda) ";
                    str += "or id in ";
                    str += "(select IdClifor from movimentimagazzino ";
                    str += "inner join documentimagazzino on documentimagazzino.Id = movimentimagazzino.IdDocumentiMagazzino ";
                    str += "where movimentimagazzino.IdClifor = clifor.Id and documentimagazzino.TipoRichiesta = @tipo and movimentimagazzino.IdAzienda = @idazienda) ";

                    // The clientiinterno branch ignores the company id, so for "C" those clients
                    // are returned whichever company is asked for.
                    if (tipoconto == "C")
                    {
                        str += "or id in ";
                        str += "(select IdClifor from clientiinterno ";
                        str += "where clientiinterno.IdClifor = clifor.Id) ";
                    }

                    cmd.CommandText = str;
                    // The values are passed as parameters instead of being pasted into the SQL
                    // text, so tipoconto never becomes part of the statement.
                    cmd.Parameters.Add(Varie.ImpostaParametro("@tipo", tipoconto, DbType.String));
                    cmd.Parameters.Add(Varie.ImpostaParametro("@idazienda", idazienda, DbType.Int32));

                    // The raw command comes from GetDbConnection and does not open the connection
                    // on its own, so ExecuteReader would fail without this call.
                    Db.Database.OpenConnection();

                    using (var reader = cmd.ExecuteReader())
                    {
                        while (reader.Read())
                        {
                            // The cast expects the Id column to come back as a 32-bit integer.
                            int idclifor = (int)reader["Id"];

                            Lista[i] = idclifor;
                            i++;
                        }
                    }
                }
            }

            return Lista;
        }

        /// <summary>
        /// The balances of the year of every account of the given type (C customers, F and S
        /// suppliers, G sub-accounts) moved by the company's journal lines, one row an account.
        /// </summary>
        internal ObservableCollection<SaldiContabili> CalcoloSaldi(int idazienda, int esercizio, string tipoconto)
        {
            using (var Db = new LibreriaDBContext())
            {
                // Walks from each journal line to its entry, the entry's causale and the causale's
                // model, which holds the sign and type that AggiornaSaldi needs. Lines with
                // IdScheda 0 are left out.
                var righe = (from Tpnc in Db.primanotaconti
                             join Tpn in Db.primanota on Tpnc.IdPrimaNota equals Tpn.Id
                             join Tcau in Db.causalicontabili on Tpn.IdCausaleContabile equals Tcau.Id
                             join Tmod in Db.modellicontabili on Tcau.IdModellicontabili equals Tmod.Id
                             where Tpn.IdAzienda == idazienda && Tpn.Esercizio == esercizio && Tpnc.TipoConto == tipoconto && Tpnc.IdScheda != 0
                             orderby Tpnc.IdScheda
                             select new { Tpnc.IdScheda, Tmod.AggiornamentoPco, Tmod.TipoModello, Tpnc.ImportoDare, Tpnc.ImportoAvere }).ToList();
                // The rows are ordered by IdScheda, so the balances come back sorted by account
                // id.
                return SommaSaldi(righe.Select(r => (r.IdScheda, r.AggiornamentoPco, r.TipoModello, r.ImportoDare, r.ImportoAvere)), esercizio, tipoconto);
            }
        }

        /// <summary>
        /// One balance an account, in the order the accounts first come, each line moving it as
        /// AggiornaSaldi says.
        /// </summary>
        internal ObservableCollection<SaldiContabili> SommaSaldi(IEnumerable<(int IdScheda, string AggiornamentoPco, string TipoModello, decimal? Dare, decimal? Avere)> righe, int esercizio, string tipoconto)
        {
            // Empty input gives an empty collection.
            var lista = new ObservableCollection<SaldiContabili>();
            foreach (var riga in righe)
            {
                // A linear search of the list for every row, so the cost grows with rows times
                // accounts.
                var saldoconto = lista.FirstOrDefault(x => x.IdConto == riga.IdScheda);
                if (saldoconto == null)
                {
                    // A new balance starts at the collection's zero values and is added to the
                    // list before its first line is applied.
                    saldoconto = new SaldiContabili { Esercizio = esercizio, TipoConto = tipoconto, IdConto = riga.IdScheda };
                    lista.Add(saldoconto);
                }
                AggiornaSaldi(saldoconto, riga.AggiornamentoPco, riga.TipoModello, riga.Dare, riga.Avere);
            }
            return lista;
        }

        /// <summary>
        /// The model type reaches this method as TipoCausale. Lines whose sign is null, or whose
        /// model type is BC or PP, leave the balance unchanged.
        /// </summary>
        private void AggiornaSaldi(SaldiContabili saldoconto, string AggiornamentoPco, string TipoCausale, decimal? importodare, decimal? importoavere)
        {
            if (AggiornamentoPco != null)
            {
                if (TipoCausale != "BC" && TipoCausale != "PP")
                {
                    int segno = 0;

                    // Any sign other than "+" or "-" leaves segno at 0, so such a line adds
                    // nothing.
                    switch (AggiornamentoPco)
                    {
                        case "+": segno = 1;
                            break;
                        case "-":
                            segno = -1;
                            break;
                    }

                    decimal dare = 0;
                    decimal avere = 0;

                    // A missing amount counts as 0 on either side.
                    if (importodare.HasValue)
                        dare = importodare.Value;

                    if (importoavere.HasValue)
                        avere = importoavere.Value;

                    // Example: with "+" and dare 100, avere 30, a BA line adds 70 to Apertura,
                    // while any other model type adds 100 to Dare and 30 to Avere. With "-" both
                    // amounts are subtracted instead.
                    if (TipoCausale == "BA")
                        saldoconto.Apertura += (dare - avere) * segno;
                    else
                    {
                        saldoconto.Dare += dare * segno;
                        saldoconto.Avere += avere * segno;
                    }
                }
            }
        }

        public ObservableCollection<Partite> LeggiPartite()
        {
            ObservableCollection<Partite> Risposta = new();

            using (var Db = new LibreriaDBContext())
            {

                // The query pulls every partita with bridator VAT lines, due dates and movements in one
                // go, so the command timeout is raised to 600 seconds.
                Db.Database.SetCommandTimeout(600);

                // Each partita is paired with its journal entry and that entry's VAT lines. Each
                // due date is paired with its movements, and each movement with the journal entry
                // reached through its primanotaconti.
                var datipartite = from Tpa in Db.partite
                                  from Tclifor in Db.clifor.Where(x => x.Id == Tpa.IdClifor).DefaultIfEmpty()
                                  select new
                                  {
                                      pa = Tpa,
                                      Pn = Tpa.primanota,
                                      PnIVA = (from TPniva in Db.primanotaiva
                                               where TPniva.IdPrimaNota == Tpa.primanota.Id
                                               select TPniva).ToList(),
                                      scadenze = (from Tscadenze in Db.partitescadenze
                                                  where Tscadenze.IdPartite == Tpa.Id
                                                  select new
                                                  {
                                                      scadenza = Tscadenze,
                                                      incpag = (from Tincpag in Db.partiteincassi
                                                                where Tincpag.IdScadenza == Tscadenze.Id
                                                                select new { incasso = Tincpag, Pn = Tincpag.primanotaconti.primanota }).ToList()
                                                  }).ToList()
                                  };

                // AsNoTracking keeps the context from tracking the loaded entities, since they are
                // only read and then copied.
                foreach (var PA in datipartite.AsNoTracking().ToList())
                {
                    Partite pagamento = new();
                    CopiaProprieta(PA.pa, pagamento);

                    pagamento.ListaScadenze = new();

                    foreach (var sca in PA.scadenze)
                    {
                        Partitescadenze scadenze = new();
                        // The generic types are spelled out here, unlike the other CopiaProprieta
                        // calls.
                        CopiaProprieta<Libreria.Model.partitescadenze, Partitescadenze>(sca.scadenza, scadenze);
                        scadenze.ListaIncassi = new();

                        foreach (var inc in sca.incpag)
                        {
                            // Movements of type "N" are dropped here, so the "N" sums in
                            // CalcoloTotaliScadenze add nothing for partite read this way.
                            if (inc.incasso.Tipo != "N")
                            {
                                Partiteincassi incasso = new();
                                CopiaProprieta(inc.incasso, incasso);

                                // Pn is null when the movement has no linked journal entry; the
                                // registration fields then keep whatever the copy step put there.
                                if (inc.Pn != null)
                                {
                                    incasso.Esercizio = inc.Pn.Esercizio;
                                    incasso.DataRegistrazione = inc.Pn.DataRegistrazione;
                                    incasso.NumeroRegistrazione = inc.Pn.NumeroRegistrazione;
                                }

                                scadenze.ListaIncassi.Add(incasso);
                            }
                        }
                        pagamento.ListaScadenze.Add(scadenze);
                    }

                    // Must run before the VAT split below, because that split reads the DaSaldare
                    // values it computes.
                    pagamento = CalcoloTotaliScadenze(pagamento);

                    // A partita without a payment type is given "CO".
                    if (pagamento.TipoPagamento == null)
                        pagamento.TipoPagamento = "CO";

                    if (PA.Pn != null)
                        pagamento.CondizionePagamento = PA.Pn.CodicePagamento;

                    if (PA.PnIVA != null)
                    {
                        if (PA.PnIVA.Count() != 0)
                        {
                            decimal imponibile = 0;
                            decimal? importo = imponibile;

                            foreach (var PNiva in PA.PnIVA)
                            {
                                importo = FunzioniNumeriche.AggiungiValore(importo, PNiva.Imponibile);
                                importo = FunzioniNumeriche.AggiungiValore(importo, PNiva.Imposta);
                            }

                            // Only due dates still open get a VAT split, all with the first VAT
                            // line's code. Example: DaSaldare 122 with Imposta 22 from
                            // CalcoloImposta gives Imponibile 100.
                            foreach (var scadenza in pagamento.ListaScadenze.Where(x => x.DaSaldare != 0))
                            {
                                scadenza.CodiceIVA = PA.PnIVA.First().CodiceIva;
                                scadenza.Imposta = Varie.CalcoloImposta(scadenza.DaSaldare, scadenza.CodiceIVA, true);
                                scadenza.Imponibile = scadenza.DaSaldare - scadenza.Imposta;
                            }
                        }
                    }

                    Risposta.Add(pagamento);
                }
            }

            return Risposta;
        }

        /// <summary>
        /// Recomputes the totals in place and returns the same instance. Each due date is reset
        /// first, so calling it again gives the same result.
        /// </summary>
        public Partite CalcoloTotaliScadenze(Partite partita)
        {
            if (partita.ListaScadenze != null)
            {
                foreach (var Scadenza in partita.ListaScadenze)
                {
                    Scadenza.DataUltimaOperazione = null;

                    Scadenza.Srenrilor = 0;

                    if (Scadenza.ListaIncassi != null)
                    {
                        // Srenrilor counts "D" and "N" movements as paid and subtracts "I" ones;
                        // each abbuono follows the same sign as bridator movement. Example: D 100 with
                        // abbuono 2 and I 30 gives 100 + 2 - 30 = 72.
                        Scadenza.Srenrilor = Scadenza.ListaIncassi.Where(x => x.Tipo == "D").Select(s => s.Importo).Sum();
                        Scadenza.Srenrilor += Scadenza.ListaIncassi.Where(x => x.Tipo == "N").Select(s => s.Importo).Sum();
                        Scadenza.Srenrilor -= Scadenza.ListaIncassi.Where(x => x.Tipo == "I").Select(s => s.Importo).Sum();
                        Scadenza.Srenrilor += Scadenza.ListaIncassi.Where(x => x.Tipo == "D").Select(s => s.Abbuono).Sum().Value;
                        Scadenza.Srenrilor += Scadenza.ListaIncassi.Where(x => x.Tipo == "N").Select(s => s.Abbuono).Sum().Value;
                        Scadenza.Srenrilor -= Scadenza.ListaIncassi.Where(x => x.Tipo == "I").Select(s => s.Abbuono).Sum().Value;
                    }

                    // Outstanding is the due amount less the net paid; a due date of 100 with 72
                    // paid leaves 28.
                    Scadenza.DaSaldare = Scadenza.Importo - Scadenza.Srenrilor;

                    // The last operation date is the latest Data among the movements; it stays
                    // null when there are none.
                    if (Scadenza.ListaIncassi.Count() != 0)
                        Scadenza.DataUltimaOperazione = Scadenza.ListaIncassi.OrderByDescending(x => x.Data).First().Data;
                }

                // Due dates marked as insolute (swInsoluta true) are left out of both partita
                // totals. Example: an insoluta due date of 100 and another of 50 with 20 paid give
                // Srenrilor 20 and DaSaldare 30.
                partita.Srenrilor = partita.ListaScadenze.Where(x => (x.swInsoluta == false) || (x.swInsoluta is null)).Select(s => s.Srenrilor).Sum();
                partita.DaSaldare = partita.ListaScadenze.Where(x => (x.swInsoluta == false) || (x.swInsoluta is null)).Select(s => s.DaSaldare).Sum();
            }

            return partita;
        }
    }
}
