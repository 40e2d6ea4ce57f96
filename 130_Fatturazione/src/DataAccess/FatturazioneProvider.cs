using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Data;
using System.Data.Common;
using System.Linq;
using Fatturazione.Model;
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaWS.WSAttivazioni;
using Microsoft.EntityFrameworkCore;
using Articoli = LibreriaMagazzino.Model.Articoli;

namespace Fatturazione.DataAccess
{
    /// <summary>
    /// Reads the clients of the internal register to bill (licences and maintenance fees, or the
    /// e-invoicing year of the activation service), the lists of the billing screen, and deletes an
    /// invoice left without rows.
    /// </summary>
    public class FatturazioneProvider
    {
        public FatturazioneProvider()
        {
        }

        public ObservableCollection<Aziendeattivita> CaricaAttivita()
        {
            ObservableCollection<Aziendeattivita> lista = new ObservableCollection<Aziendeattivita>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var a in db.aziendeattivita.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente).OrderBy(x => x.Codice))
                    lista.Add(new Aziendeattivita() { Id = a.Id, Codice = a.Codice, Descrizione = a.Descrizione });
            }
            return lista;
        }

        /// <summary>
        /// Customers with the header data an invoice copies: the payment code as it is stored (no
        /// description), price list, IBAN, VAT exemption, grouping flags and copies.
        /// </summary>
        public ObservableCollection<ClientiFornitori> GetClientiFornitori()
        {
            ObservableCollection<ClientiFornitori> lista = new ObservableCollection<ClientiFornitori>();
            string sql = "select clifor.Id, clifor.Codice, anagrafica.RagionprineVane, clifor.IdListinoVendita, clifor.CondizionePagamento, clifor.Iban, clifor.EsenzioneIva, ";
            sql += "clifor.swCalcoloSpeseFattura, clifor.swRaggruppamentoDDT, clifor.swRaggruppamentoOrdini, clifor.swRaggruppamentoDestinazioni, clifor.NumeroCopieFatture ";
            sql += "from clifor inner join anagrafica on anagrafica.Id = clifor.IdAnagrafica";
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = sql;
                    db.Database.OpenConnection();
                    using (DbDataReader dr = cmd.ExecuteReader())
                    {
                        while (dr.Read())
                        {
                            ClientiFornitori c = new ClientiFornitori();
                            c.Id = (int)dr["Id"];
                            c.Codice = (int)dr["Codice"];
                            c.RagionprineVane = dr["RagionprineVane"] as string;
                            c.IdListinoVendita = dr["IdListinoVendita"] as int?;
                            c.CondizionePagamento = dr["CondizionePagamento"] as string;
                            c.Iban = dr["Iban"] as string;
                            c.EsenzioneIva = dr["EsenzioneIva"] as string;
                            c.swCalcoloSpeseFattura = dr["swCalcoloSpeseFattura"] as bool?;
                            c.swRaggruppamentoDDT = dr["swRaggruppamentoDDT"] as bool?;
                            c.swRaggruppamentoOrdini = dr["swRaggruppamentoOrdini"] as bool?;
                            c.swRaggruppamentoDestinazioni = dr["swRaggruppamentoDestinazioni"] as bool?;
                            c.NumeroCopieFatture = dr["NumeroCopieFatture"] as byte?;
                            lista.Add(c);
                        }
                    }
                }
            }
            return lista;
        }

        /// <summary>
        /// The company's articles, with the fee article that replaces each on a maintenance row.
        /// </summary>
        public ObservableCollection<Articoli> GetArticoli()
        {
            ObservableCollection<Articoli> lista = new ObservableCollection<Articoli>();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                foreach (var a in db.articoli.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente)
                    .Select(x => new { x.Id, x.Codice, x.Descrizione, x.IdArticoloCanone }))
                    lista.Add(new Articoli() { Id = a.Id, Codice = a.Codice, Descrizione = a.Descrizione, IdArticoloCanone = a.IdArticoloCanone });
            }
            return lista;
        }

        /// <summary>
        /// Clients of the chosen kind ("D" direct, "A" through a reseller) with the licences still
        /// to bill and, where the month starts one of their billing periods, the fee in force on
        /// the billing date of each product.
        /// </summary>
        public ObservableCollection<Clientiinterno> GetClientiZENRELOR(string tipoclienti, DateTime datafatturazione, int mesefatturazione, int annofatturazione)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var clienti = db.clientiinterno.Include("anagrafica").Include("prodottiinterno").Include("prodottiinterno.prodotticanoni").AsNoTracking().ToList();
                return ClientiDaFatturare(clienti, tipoclienti, datafatturazione, mesefatturazione);
            }
        }

        internal static ObservableCollection<Clientiinterno> ClientiDaFatturare(IEnumerable<Libreria.Model.clientiinterno> clienti, string tipoclienti, DateTime datafatturazione, int mesefatturazione)
        {
            ObservableCollection<Clientiinterno> lista = new ObservableCollection<Clientiinterno>();
            foreach (var c in ClientiTipo(clienti, tipoclienti, datafatturazione))
            {
                bool swcanoni = InizioPeriodo(c.TipoFatturazione, mesefatturazione, c.MeseFatturazione01, c.MeseFatturazione02, c.MeseFatturazione03);
                Clientiinterno cliente = NuovoCliente(c);
                // Demo products, products without article and products expired before the billing
                // date (unless the expiry is provisional) are not billed.
                foreach (var p in c.prodottiinterno.Where(x => x.Dimostrativo != true && x.IdArticoli != null &&
                    (x.DataScadenza == null || x.DataScadenza >= datafatturazione || x.swScadenzaProvvisoria == true)))
                {
                    Prodottiinterno prodotto = new Prodottiinterno()
                    {
                        Id = p.Id,
                        IdArticoli = p.IdArticoli.Value,
                        IdArticoliFatturazione = p.IdArticoliFatturazione,
                        ImportoLicenza = p.ImportoLicenza,
                        DataFatturazioneLicenza = p.DataFatturazioneLicenza,
                        swFatturato = p.swFatturato
                    };
                    var canone = p.prodotticanoni.Where(x => x.Decorrenza <= datafatturazione).OrderBy(x => x.Decorrenza).LastOrDefault();
                    if (swcanoni && canone != null && !canone.Importo.IsNullOrZero())
                        prodotto.ListaCanoni.Add(new Prodotticanoni() { Id = canone.Id, Decorrenza = canone.Decorrenza, Importo = canone.Importo, Sconto = canone.Sconto, StatoFatturazione = canone.StatoFatturazione, Quantita = canone.Quantita });
                    if (prodotto.ListaCanoni.Count != 0 || (!prodotto.ImportoLicenza.IsNullOrZero() && prodotto.swFatturato != true))
                        cliente.ListaProdotti.Add(prodotto);
                }
                if (cliente.ListaProdotti.Count != 0)
                    lista.Add(cliente);
            }
            return lista;
        }

        /// <summary>
        /// Clients of the chosen kind with the e-invoicing year of the activation service: one
        /// product for each of their e-invoicing positions (article "FE", described by the
        /// position's name) whose year carries an amount, with its number of documents.
        /// </summary>
        public ObservableCollection<Clientiinterno> GetClientiDNRFE(string tipoclienti, DateTime datafatturazione, int mesefatturazione, int annofatturazione)
        {
            WSAttivazioniSoapClient ws = LibreriaWS.EndPoints.CreaIstanzaWSAttivazioni();
            FE[] listafe = ws.GetListaFE();
            FEAnno[] listafeanno = ws.GetListaFEAnnoEI();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                int idarticolofe = db.articoli.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente && x.Codice == "FE").Select(x => x.Id).FirstOrDefault();
                var clienti = db.clientiinterno.Include("anagrafica").AsNoTracking().ToList();
                return ClientiFe(clienti, listafe, listafeanno, tipoclienti, datafatturazione, annofatturazione, idarticolofe);
            }
        }

        internal static ObservableCollection<Clientiinterno> ClientiFe(IEnumerable<Libreria.Model.clientiinterno> clienti, IEnumerable<FE> listafe, IEnumerable<FEAnno> listafeanno, string tipoclienti, DateTime datafatturazione, int annofatturazione, int idarticolofe)
        {
            ObservableCollection<Clientiinterno> lista = new ObservableCollection<Clientiinterno>();
            foreach (var c in ClientiTipo(clienti, tipoclienti, datafatturazione))
            {
                Clientiinterno cliente = NuovoCliente(c);
                foreach (FE fe in listafe.Where(x => x.LicenzaUso == c.LicenzaUso))
                {
                    foreach (FEAnno fa in listafeanno.Where(x => x.IdFE == fe.Id && x.Esercizio == annofatturazione && x.ImportoFatturaZENRELOR != 0))
                    {
                        Prodottiinterno prodotto = new Prodottiinterno() { IdArticoli = idarticolofe, DescrizioneArticolo = fe.Descrizione };
                        prodotto.ListaCanoni.Add(new Prodotticanoni() { Importo = fa.ImportoFatturaZENRELOR, Quantita = fa.NumeroDocumenti });
                        cliente.ListaProdotti.Add(prodotto);
                        if (!string.IsNullOrEmpty(fa.PagamentoZENRELOR))
                            cliente.PagamentoFe = fa.PagamentoZENRELOR;
                    }
                }
                if (cliente.ListaProdotti.Count != 0)
                    lista.Add(cliente);
            }
            return lista;
        }

        /// <summary>
        /// The reseller of agent billing: the client whose licence is the given one.
        /// </summary>
        public Clientiinterno GetAgente(short? licenzausorivenditore)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                var c = db.clientiinterno.Include("anagrafica").AsNoTracking().FirstOrDefault(x => x.LicenzaUso == licenzausorivenditore);
                return c == null ? null : NuovoCliente(c);
            }
        }

        /// <summary>
        /// The agent of a customer, or null where none is linked.
        /// </summary>
        public int? CercaAgente(int idclifor)
        {
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                return db.agenticlifor.Where(x => x.IdClifor == idclifor).Select(x => (int?)x.IdAgenti).FirstOrDefault();
            }
        }

        /// <summary>
        /// Deletes an invoice header saved before its rows, with its totals and rows.
        /// </summary>
        public bool CancellaMovimento(LibreriaMagazzino.Model.Movimentimagazzino itemdacanc)
        {
            if (itemdacanc == null || itemdacanc.Id == 0) return true;
            if (!LibreriaMagazzino.MovimentiMagazzino.Cancellatotali(itemdacanc.Id)) return false;
            if (!LibreriaMagazzino.MovimentiMagazzino.CancellaRighi(itemdacanc.Id)) return false;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                using (DbCommand cmd = db.Database.GetDbConnection().CreateCommand())
                {
                    cmd.CommandText = "delete from movimentimagazzino where Id = @id";
                    cmd.Parameters.Add(Varie.ImpostaParametro("@id", itemdacanc.Id, DbType.Int32));
                    db.Database.OpenConnection();
                    cmd.ExecuteNonQuery();
                }
            }
            return true;
        }

        /// <summary>
        /// Licensed clients (not the fictitious licence 9999) whose contract has not expired before
        /// the billing date: direct ones for "D", those of a reseller for "A".
        /// </summary>
        private static IEnumerable<Libreria.Model.clientiinterno> ClientiTipo(IEnumerable<Libreria.Model.clientiinterno> clienti, string tipoclienti, DateTime datafatturazione)
        {
            return clienti.Where(c => !c.LicenzaUso.IsNullOrZero() && c.LicenzaUso != 9999 &&
                (c.DataScadenzaContratto == null || c.DataScadenzaContratto >= datafatturazione) &&
                (tipoclienti == "A" ? !c.LicenzaUsoRivenditore.IsNullOrZero() : c.LicenzaUsoRivenditore.IsNullOrZero()));
        }

        /// <summary>
        /// Whether the month starts a billing period of the frequency, as the printed period has
        /// it: yearly in January, half-yearly in January and July, four-monthly in January, May
        /// and September, quarterly in January, April, July and October, two-monthly in the odd
        /// months, monthly always, and "P" in the client's own months.
        /// </summary>
        private static bool InizioPeriodo(string tipofatturazione, int mese, byte? mese01, byte? mese02, byte? mese03)
        {
            switch (tipofatturazione)
            {
                case "A": return mese == 1;
                case "S": return mese == 1 || mese == 7;
                case "Q": return mese == 1 || mese == 5 || mese == 9;
                case "T": return mese == 1 || mese == 4 || mese == 7 || mese == 10;
                case "B": return mese % 2 == 1;
                case "M": return true;
                case "P": return mese == mese01 || mese == mese02 || mese == mese03;
                default: return false;
            }
        }

        private static Clientiinterno NuovoCliente(Libreria.Model.clientiinterno c)
        {
            return new Clientiinterno()
            {
                Id = c.Id,
                IdClifor = c.IdClifor,
                RagionprineVane = c.anagrafica?.RagionprineVane,
                LicenzaUso = c.LicenzaUso,
                LicenzaUsoRivenditore = c.LicenzaUsoRivenditore,
                CondizionePagamento = c.CondizionePagamento,
                TipoFatturazione = c.TipoFatturazione,
                MeseFatturazione01 = c.MeseFatturazione01,
                MeseFatturazione02 = c.MeseFatturazione02,
                MeseFatturazione03 = c.MeseFatturazione03,
                NumeroCedoliniAnno = c.NumeroCedoliniAnno
            };
        }
    }
}
