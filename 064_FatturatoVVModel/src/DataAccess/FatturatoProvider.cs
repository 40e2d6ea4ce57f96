/*
 * Supplies the turnover report with its filter lists and its document data, and each method opens
 * its own LibreriaDBContext. The loaders for contracts, sites and cost centres put an empty entry
 * first. Both GetMovimenti overloads build on Documenti, one query over the current company's
 * document headers filtered by period, request type, section and the optional filters, so both
 * reports select the same documents. One overload keeps only each customer's latest document. The
 * other flattens the headers into their article rows under a longer command timeout.
 */
using System;
using System.Collections.ObjectModel;
using System.Data.Common;
using System.Linq;
using Fatturato.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using Microsoft.EntityFrameworkCore;

namespace Fatturato.DataAccess
{
    /// <summary>
    /// Reads the invoicing documents of a period for the turnover report (invoices, receipts and
    /// credit notes, and the delivery notes not yet invoiced when asked), and the filter lists.
    /// </summary>
    public class FatturatoProvider
    {
        public FatturatoProvider()
        {
        }

        /// <summary>
        /// Agents with the code and names of their customer/supplier registry entry, one projected
        /// query.
        /// </summary>
        public ObservableCollection<ListaAgenti> GetAgenti()
        {
            ObservableCollection<ListaAgenti> lista = new ObservableCollection<ListaAgenti>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var x in db.agenti.Select(a => new { a.Id, a.clifor.Codice, a.clifor.anagrafica.RagionprineVane, a.clifor.anagrafica.DescrizioneInterna }))
                {
                    ListaAgenti agente = new ListaAgenti() { Id = x.Id, Codice = x.Codice, RagionprineVane = x.RagionprineVane, DescrizioneInterna = x.DescrizioneInterna };
                    // An empty internal description falls back to the company name, so the list
                    // shows the name instead of a blank.
                    if (string.IsNullOrEmpty(agente.DescrizioneInterna))
                        agente.DescrizioneInterna = x.RagionprineVane;
                    lista.Add(agente);
                }
            }
            return lista;
        }

        /// <summary>
        /// The customers and suppliers of the registry, with the days after which a customer
        /// counts as not supplied.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            // The list comes from the shared registry search. GiorniUltimaConsegna is then filled
            // in by a raw SQL read of only the clifor rows where it is not null, and entries with
            // no such row keep the value the search gave them.
            ObservableCollection<ClientiFornitori> lista = GestioneAnagrafica.DataAccess.RicercaClientiFornitoriProvider.GetClientiFornitori();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = "select Id, GiorniUltimaConsegna from clifor where GiorniUltimaConsegna is not null";
                    // The command runs on the context's own connection, which has to be opened
                    // explicitly before ExecuteReader for a raw command like this.
                    db.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            // Each row read scans the whole list, so the cost grows with list size
                            // times rows read. Ids not present in the list are skipped. Both
                            // columns are read with a cast to int.
                            var clifor = lista.FirstOrDefault(x => x.Id == (int)dr["Id"]);
                            if (clifor != null)
                                clifor.GiorniUltimaConsegna = (int)dr["GiorniUltimaConsegna"];
                        }
                    }
                }
            }
            return lista;
        }

        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            // An empty first entry stands for "no filter".
            ObservableCollection<Aziendeappaltocommessa> lista = new ObservableCollection<Aziendeappaltocommessa>() { new Aziendeappaltocommessa() };
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Only the contracts whose contract holder is the current company are listed after
                // the empty entry.
                foreach (var x in db.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente))
                    lista.Add(new Aziendeappaltocommessa() { Id = x.Id, Descrizione = x.Descrizione, Cantiere = x.Cantiere });
            }
            return lista;
        }

        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            // Same layout as the contracts: an empty entry first, then the sites of the current
            // company.
            ObservableCollection<Aziendecantieri> lista = new ObservableCollection<Aziendecantieri>() { new Aziendecantieri() };
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var x in db.aziendecantieri.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                    lista.Add(new Aziendecantieri() { Id = x.Id, Descrizione = x.Descrizione });
            }
            return lista;
        }

        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            // Unlike contracts and sites, cost centres are read without a company condition, so
            // all of them are listed.
            ObservableCollection<Centricosto> lista = new ObservableCollection<Centricosto>() { new Centricosto() };
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var x in db.centricosto)
                    lista.Add(new Centricosto() { Id = x.Id, Descrizione = x.Descrizione });
            }
            return lista;
        }

        /// <summary>
        /// The customers with their last invoicing document of the period.
        /// </summary>
        internal ObservableCollection<ListaStampaUltimoDocumento> GetMovimenti(DateTime datainizio, DateTime datafine, short sezionale, ListaAgenti agente, bool swddt,
            int? idappaltocommessa, int? idcantiere, int? idcentrocosto)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // Customer documents only ("C"), for any customer (idclifor null). Only the fields
                // the grouping below needs are projected.
                var documenti = Documenti(db, datainizio, datafine, "C", null, sezionale, agente, swddt, idappaltocommessa, idcantiere, idcentrocosto)
                    .Select(x => new { x.clifor.Codice, x.clifor.anagrafica.RagionprineVane, x.documentimagazzino.TipoDocumento, x.NumeroDocumento, x.DataDocumento })
                    .ToList();
                // Grouped in memory by customer code, keeping the document with the latest date.
                // Example: documents of 10 and 25 March for one code keep the 25 March one. On
                // equal dates the stable OrderBy keeps the one read last.
                return new ObservableCollection<ListaStampaUltimoDocumento>(documenti.GroupBy(x => x.Codice)
                    .Select(g => g.OrderBy(x => x.DataDocumento).Last())
                    .Select(x => new ListaStampaUltimoDocumento() { Codice = x.Codice, RagionprineVane = x.RagionprineVane, TipoDocumento = x.TipoDocumento, NumeroDocumento = x.NumeroDocumento, DataDocumento = x.DataDocumento }));
            }
        }

        /// <summary>
        /// The rows of the invoicing documents of the period, of customers ("C") or suppliers
        /// ("F"), of one customer or supplier where given.
        /// </summary>
        internal ObservableCollection<ListaMovimenti> GetMovimenti(DateTime datainizio, DateTime datafine, string tipofatturato, int? idclifor, short sezionale, ListaAgenti agente, bool swddt,
            int? idappaltocommessa, int? idcantiere, int? idcentrocosto)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // A timeout of 600 seconds allows for the flattening of every article row of a
                // possibly long period.
                db.Database.SetCommandTimeout(600);
                // SelectMany turns each header into its article rows, so headers with no rows add
                // nothing. The projection into ListaMovimenti stays part of the database query.
                var righe = Documenti(db, datainizio, datafine, tipofatturato, idclifor, sezionale, agente, swddt, idappaltocommessa, idcantiere, idcentrocosto)
                    .SelectMany(x => x.movimentimagazzinoarticoli)
                    .Select(r => new ListaMovimenti()
                    {
                        IdMovimento = r.movimentimagazzino.Id,
                        TipoDocumento = r.movimentimagazzino.documentimagazzino.TipoDocumento,
                        Codice = r.movimentimagazzino.clifor.Codice,
                        RagionprineVane = r.movimentimagazzino.clifor.anagrafica.RagionprineVane,
                        IdAgente = r.movimentimagazzino.IdAgente,
                        TipoRigo = r.TipoRigo,
                        IdArticolo = r.IdArticolo,
                        TipoArticolo = r.articoli.TipoArticolo,
                        PrezzoUnitario = r.PrezzoUnitario,
                        ScontoImporto = r.ScontoImporto,
                        Sconto01 = r.Sconto01,
                        Sconto02 = r.Sconto02,
                        Sconto03 = r.Sconto03,
                        Quantita = r.Quantita,
                        TotaleImponibile = r.TotaleImponibile
                    });
                // ToList runs the query while the context is still open, and the rows are then
                // copied into the collection.
                return new ObservableCollection<ListaMovimenti>(righe.ToList());
            }
        }

        /// <summary>
        /// The company's document headers of the period that make turnover: invoices, receipts
        /// and credit notes, and with swddt the delivery notes that no deferred invoice has taken
        /// in; a section of 0, and an empty (or 0) contract, site or cost centre, take them all.
        /// </summary>
        private static IQueryable<Libreria.Model.movimentimagazzino> Documenti(LibreriaDBContext db, DateTime datainizio, DateTime datafine, string tiporichiesta, int? idclifor, short sezionale,
            ListaAgenti agente, bool swddt, int? idappaltocommessa, int? idcantiere, int? idcentrocosto)
        {
            // A null agent leaves idagente null, which switches the agent condition off.
            int? idagente = agente?.Id;
            // Both period ends are inclusive. Delivery notes count only with swddt and only while
            // IdFatturaDifferita is null. A section or customer of 0 or null, likewise, drops its
            // condition, and the whole filter composes into one SQL query.
            return db.movimentimagazzino.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente &&
                x.DataDocumento >= datainizio && x.DataDocumento <= datafine &&
                x.documentimagazzino.TipoRichiesta == tiporichiesta &&
                (x.documentimagazzino.TipoDocumento == "FT" || x.documentimagazzino.TipoDocumento == "CO" || x.documentimagazzino.TipoDocumento == "NC" ||
                 (swddt && x.documentimagazzino.TipoDocumento == "DDT" && x.IdFatturaDifferita == null)) &&
                (sezionale == 0 || x.Sezionale == sezionale) &&
                (idclifor == null || x.IdClifor == idclifor) &&
                (idagente == null || x.IdAgente == idagente) &&
                (idappaltocommessa.IsNullOrZero() || x.IdAppaltoCommessa == idappaltocommessa) &&
                (idcantiere.IsNullOrZero() || x.IdCantiere == idcantiere) &&
                (idcentrocosto.IsNullOrZero() || x.IdCentroCosto == idcentrocosto));
        }
    }
}
