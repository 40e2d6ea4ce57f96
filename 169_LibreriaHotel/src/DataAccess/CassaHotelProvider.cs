/*
 * Loads lookup data from the database once, in the constructor, and keeps it in memory:
 * departments, services with their department links, payment types, VAT codes and
 * customers/suppliers. Later calls use those lists: CaricaServizi and CaricaReparti hand them out,
 * and CaricaDatiCassa uses them to attach service, department, VAT-code and payment-type objects
 * to a till document read from the database. GetDocumentiFE picks the invoices and credit notes of
 * one company and loads each through CaricaDatiCassa. GetCapienzaAcconto works out how much of a
 * deposit is still free for one VAT code. Each method opens and disposes its own
 * LibreriaDBContext, so database changes made after construction do not show in the cached lists.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.DataContext;
using LibreriaHotel.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;


namespace LibreriaHotel.DataAccess
{
    public partial class CassaHotelProvider
    {
        /// <summary>
        /// Cached lists filled only by the constructor; the methods below read them and never
        /// reload them.
        /// </summary>
        private ObservableCollection<Reparti> listareparti;
        private ObservableCollection<Servizi> listaservizi;
        private ObservableCollection<Codiciiva> listacodiciiva;
        private ObservableCollection<Tipiincassi> listatipiincasso;
        private ObservableCollection<Clifor> listaclifor;

        /// <summary>
        /// Reads every table it needs eagerly inside one context and copies each entity into the
        /// matching model type with CopiaProprieta.
        /// </summary>
        public CassaHotelProvider()
        {
            listaclifor = new ObservableCollection<Clifor>();
            listareparti = new ObservableCollection<Reparti>();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                Reparti tmprep;
                foreach (Libreria.Model.reparti item in DNROC.reparti)
                {
                    tmprep = new Reparti();
                    item.CopiaProprieta(tmprep);
                    listareparti.Add(tmprep);
                }
                // OrderBy gives a new sequence, so the list is rebuilt here, sorted by
                // Descrizione, and replaces the unsorted one filled above.
                listareparti = new ObservableCollection<Reparti>(listareparti.OrderBy(o => o.Descrizione));
                listaservizi = new ObservableCollection<Servizi>();

                // This is an inner join, so the query returns only articles that have a non-null
                // htlTipoServizio and at least one servizireparti row, one result row per link.
                var artServrep = from Tart in DNROC.articoli
                                 join Tservrep in DNROC.servizireparti on Tart.Id equals Tservrep.IdServizio
                                 where Tart.htlTipoServizio != null
                                 select new { Tart, Tservrep };

                // For each joined row, all department links of that article are read again as a
                // subquery and turned into a list, so every Servizi gets its full set of links.
                var artcount = artServrep
                    .Select(items => new { articoli = items.Tart, servizireparti = DNROC.servizireparti.Where(z => z.IdServizio == items.Tart.Id).ToList() })
                    .ToList();
                foreach (var item in artcount)
                {
                    Servizi tmp = new Servizi();
                    item.articoli.CopiaProprieta(tmp);
                    tmp.Reparti = new ObservableCollection<Model.Servizireparti>();
                    if (item.servizireparti != null)
                    {
                        foreach (Libreria.Model.servizireparti trep in item.servizireparti)
                        {
                            Model.Servizireparti tmpserv = new Model.Servizireparti();
                            trep.CopiaProprieta(tmpserv);
                            tmp.Reparti.Add(tmpserv);
                        }
                    }
                    // Services of type "A" are kept whatever their links; any other type is kept
                    // only if it has at least one department link.
                    if (item.articoli.htlTipoServizio == "A" || tmp.Reparti.Count() != 0)
                        listaservizi.Add(tmp);
                }

                listatipiincasso = new ObservableCollection<Tipiincassi>();
                foreach (Libreria.Model.tipiincassi item in DNROC.tipiincassi)
                {
                    Tipiincassi tmp = new Tipiincassi();
                    item.CopiaProprieta(tmp);
                    listatipiincasso.Add(tmp);
                }

                listacodiciiva = new ObservableCollection<Codiciiva>();
                foreach (Libreria.Model.codiciiva item in DNROC.codiciiva)
                {
                    Codiciiva tmp = new Codiciiva();
                    item.CopiaProprieta(tmp);
                    listacodiciiva.Add(tmp);
                }

                // Inner join with anagrafica, so a clifor without a matching anagrafica record is
                // left out; only the listed fields are filled, and the nested Anagrafica holds
                // just its Id and name.
                var x = from item in DNROC.clifor
                        join Tanag in DNROC.anagrafica on item.IdAnagrafica equals Tanag.Id
                        select new Clifor
                        {
                            Id = item.Id,
                            Codice = item.Codice,
                            RagionprineVane = Tanag.RagionprineVane,
                            htlTipoCliente = item.htlTipoCliente,
                            htlswDocumentoRF = item.htlswDocumentoRF,
                            EsenzioneIva = item.EsenzioneIva,
                            IdAnagrafica = item.IdAnagrafica,
                            swSplitPayment = item.swSplitPayment,
                            htlIdTipiIncassi = item.htlIdTipiIncassi,
                            Anagrafica = new Anagrafica
                            {
                                Id = Tanag.Id,
                                RagionprineVane = Tanag.RagionprineVane
                            }
                        };
                // The query runs here, while the context is still open.
                listaclifor = new ObservableCollection<Clifor>(x);
            }
        }
        /// <param name="idstruttura">id della struttura</param>
        internal ObservableCollection<Servizi> CaricaServizi(int idstruttura)
        {
            // Type "A" services match every facility; any other service matches only if one of its
            // links has this IdStrutturaRicettiva. Example: a service linked to facilities 1 and 3
            // is returned for 3 but not for 2. The collection is new, but the Servizi objects are
            // the cached ones.
            return new ObservableCollection<Servizi>(listaservizi.Where(x => x.htlTipoServizio == "A" || x.Reparti.Where(y => y.IdStrutturaRicettiva == idstruttura).Count() != 0));
        }
        internal ObservableCollection<Reparti> CaricaReparti()
        {
            // Returns the cached collection itself, so a caller that changes it also changes the
            // lookups CaricaDatiCassa does later.
            return listareparti;
        }

        /// <summary>
        /// Capacity is the deposit receipt's taxable amount plus tax for the VAT code, minus the
        /// same-code totals of the other receipts whose rows point to idcassaacconti. Example: a
        /// deposit of 100 + 22 = 122, used by one other receipt with 50 + 11, leaves 61. There is
        /// no lower bound, so the result can be negative.
        /// </summary>
        public decimal GetCapienzaAcconto(int idcassacconto, string codiceiva, int idcassaacconti, int idcassa)
        {
            decimal capienza = 0;
            using (var DNROC = new LibreriaDBContext())
            {

                // First throws if the deposit receipt or bridator line for this VAT code does not
                // exist, so callers must pass an existing receipt and a code it contains.
                var cassaacconto = DNROC.cassa.First(x => x.Id == idcassacconto);
                var cassaivaacconto = DNROC.cassaiva.First(x => x.IdCassa == cassaacconto.Id && x.CodiceIva == codiceiva);
                capienza = cassaivaacconto.Imponibile + cassaivaacconto.Imposta.ToDecimal();

                // The current receipt is excluded so that reopening it does not count bridator own
                // usage against the deposit, and receipts marked deferred are not counted as using
                // it; a null flag counts as not deferred.
                var artServrep = from Tcassadettaglio in DNROC.cassadettaglio
                                 join Tcassa in DNROC.cassa on Tcassadettaglio.IdCassa equals Tcassa.Id
                                 where Tcassadettaglio.IdCassaAcconti == idcassaacconti
                                 && Tcassadettaglio.IdCassa != idcassa
                                 && (Tcassa.swDifferito == null || Tcassa.swDifferito == false)
                                 select new { Tcassadettaglio, Tcassa };

                // For each joined row, all VAT lines of that row's receipt are read, so the code
                // can be matched in memory below.
                var art = artServrep
                    .Select(items => new
                    {
                        cassadettaglio = items.Tcassadettaglio,
                        cassa = items.Tcassa,
                        cassaiva = DNROC.cassaiva.Where(z => z.IdCassa == items.Tcassa.Id).ToList()
                    })
                    .ToList();
                foreach (var item in art)
                {
                    // Only the receipt's line for the requested VAT code is subtracted, and in
                    // full; a receipt with no line for that code takes nothing off.
                    var ivacassa = item.cassaiva.FirstOrDefault(i => i.CodiceIva == codiceiva);
                    if (ivacassa != null)
                        capienza -= ivacassa.Imponibile + ivacassa.Imposta.ToDecimal();
                }
            }
            return capienza;
        }



        /// <summary>
        /// Both date and number bounds are inclusive, and only invoices (FT) and credit notes (NC)
        /// are included.
        /// </summary>
        /// <summary>
        /// A till document with its rows, VAT, payments, deposits, electronic-invoice data and its
        /// holder and referent; services, departments, payment types and VAT codes come from the
        /// lists read by the constructor.
        /// </summary>
        public Cassa CaricaDatiCassa(int idcassa)
        {
            // First throws if no till record has this id; the Include calls read the child
            // collections and references together with the record.
            var result = new Cassa();
            using (var DNROC = new LibreriaDBContext())
            {
                var record = DNROC.cassa
                    .Include("cassadettaglio").Include("cassaiva").Include("cassaincassi").Include("cassaacconti")
                    .Include("datife").Include("anagrafica").Include("anagrafica_IdAnagraficaReferente")
                    .First(x => x.Id == idcassa);
                // Copies the record's matching properties; the child collections are rebuilt below
                // as model objects.
                GestioneDB.CopiaProprieta(record, result);

                result.ListaDettaglio = new ObservableCollection<Cassadettaglio>();
                // Rows come out in Ordine order. IdCassaAcconti is copied by hand because the
                // model property has a different name. A service or department missing from the
                // cached lists, such as a service dropped by the constructor's filter, leaves that
                // reference null.
                foreach (var item in record.cassadettaglio.OrderBy(o => o.Ordine))
                {
                    var tmp = new Cassadettaglio();
                    GestioneDB.CopiaProprieta(item, tmp);
                    tmp.IdCassaAcconto = item.IdCassaAcconti;
                    tmp.Servizio = listaservizi.FirstOrDefault(x => x.Id == item.IdServizi);
                    tmp.Reparto = listareparti.FirstOrDefault(x => x.Id == item.IdReparto);
                    result.ListaDettaglio.Add(tmp);
                }
                result.ListaIva = new ObservableCollection<Cassaiva>();
                foreach (var item in record.cassaiva)
                {
                    var tmp = new Cassaiva();
                    GestioneDB.CopiaProprieta(item, tmp);
                    // VAT codes are matched by their Codice string against the cached list, not by
                    // id.
                    tmp.Codiva = listacodiciiva.FirstOrDefault(x => x.Codice == item.CodiceIva);
                    result.ListaIva.Add(tmp);
                }
                result.ListaIncassi = new ObservableCollection<Cassaincassi>();
                foreach (var item in record.cassaincassi)
                {
                    var tmp = new Cassaincassi();
                    GestioneDB.CopiaProprieta(item, tmp);
                    tmp.TipoIncasso = listatipiincasso.FirstOrDefault(x => x.Id == item.IdTipoIncasso);
                    result.ListaIncassi.Add(tmp);
                }
                result.ListaAcconti = new ObservableCollection<Cassaacconti>();
                foreach (var item in record.cassaacconti)
                {
                    var tmp = new Cassaacconti();
                    GestioneDB.CopiaProprieta(item, tmp);
                    result.ListaAcconti.Add(tmp);
                }
                // Electronic-invoice data, holder and referent are optional; when absent the
                // properties stay unset.
                if (record.datife != null)
                {
                    result.DatiFe = new Datife();
                    GestioneDB.CopiaProprieta(record.datife, result.DatiFe);
                }
                if (record.anagrafica != null)
                {
                    result.Intestatario = new Anagrafica();
                    GestioneDB.CopiaProprieta(record.anagrafica, result.Intestatario);
                }
                if (record.anagrafica_IdAnagraficaReferente != null)
                {
                    result.Referente = new Anagrafica();
                    GestioneDB.CopiaProprieta(record.anagrafica_IdAnagraficaReferente, result.Referente);
                }
            }
            return result;
        }

        /// <summary>
        /// Filters by company through the facility of each document.
        /// </summary>
        public ObservableCollection<Cassa> GetDocumentiFE(int idazienda, DateTime dallaData, DateTime allaData, int dalNumero, int alNumero)
        {
            var ret = new ObservableCollection<Cassa>();
            ObservableCollection<Libreria.Model.cassa> res;
            using (var DNROC = new LibreriaDBContext())
            {

                var x = from Tcassa in DNROC.cassa
                        join Tsr in DNROC.strutturericettive on Tcassa.IdStrutturaRicettiva equals Tsr.Id
                        where Tsr.IdAzienda == idazienda && (Tcassa.TipoDocumento == "FT" || Tcassa.TipoDocumento == "NC") && Tcassa.DataDocumento >= dallaData && Tcassa.DataDocumento <= allaData && Tcassa.NumeroDocumento >= dalNumero && Tcassa.NumeroDocumento <= alNumero
                        select Tcassa;
                // The query runs here; each match is then fully reloaded by CaricaDatiCassa, which
                // opens its own context, so there is one extra read per document.
                res = new ObservableCollection<Libreria.Model.cassa>(x);
                foreach (var item in res)
                    ret.Add(CaricaDatiCassa(item.Id));
            }
            // Sorted by document type ("FT" before "NC" by string order), then sezionale, document
            // number and till number.
            return new ObservableCollection<Cassa>(ret.OrderBy(o => o.TipoDocumento).ThenBy(o => o.Sezionale).ThenBy(o => o.NumeroDocumento).ThenBy(o => o.NumeroCassa));
        }

        /// <summary>
        /// Every accommodation facility, with the code of its company and the code and office of its
        /// activity.
        /// </summary>
        public ObservableCollection<Strutturericettive> CaricaStrutture()
        {
            var listaStrutture = new ObservableCollection<Strutturericettive>();
            using (var DNROC = new LibreriaDBContext())
            {
                // DefaultIfEmpty makes both joins left joins, so a facility with no matching
                // company or activity is still listed with those codes left unset.
                var query = from Tsr in DNROC.strutturericettive
                            from Taziende in DNROC.aziende.Where(z => z.Id == Tsr.IdAzienda).DefaultIfEmpty()
                            from Taziendeattivita in DNROC.aziendeattivita.Where(z => z.Id == Tsr.IdAttivita).DefaultIfEmpty()
                            select new { Tsr, Taziende, Taziendeattivita };
                foreach (var item in query.ToList())
                {
                    var struttura = new Strutturericettive();
                    Libreria.GestioneDB.CopiaProprieta(item.Tsr, struttura);
                    if (item.Taziende != null)
                        struttura.CodiceAzienda = item.Taziende.Codice;
                    // The office id comes from the activity, not from the facility record.
                    if (item.Taziendeattivita != null)
                    {
                        struttura.CodiceAttivita = item.Taziendeattivita.Codice;
                        struttura.IdSede = item.Taziendeattivita.IdSede;
                    }
                    listaStrutture.Add(struttura);
                }
            }
            return listaStrutture;
        }
    }
}
