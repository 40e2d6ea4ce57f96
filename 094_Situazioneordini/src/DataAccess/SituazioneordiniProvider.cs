/*
 * Reads lookup lists and stock movements from the Entity Framework context and returns them as
 * ObservableCollection copies for an order status view. Each method opens its own
 * LibreriaDBContext, queries one or more tables, turns every row into a model object (mostly
 * through Libreria.GestioneDB.CopiaProprieta) and disposes the context before returning. The
 * methods therefore share no state and can be called in any order. Five of the nine methods limit
 * rows to Libreria.InfoGlobali.IdAziendaCorrente. Units of measure, warehouse documents, agents
 * and cost centres are read without that filter.
 */
using System;
using System.Collections.ObjectModel;
using System.Linq;
using LibreriaMagazzino.Model;
using Libreria.DataContext;
using Libreria.Model;
using Microsoft.EntityFrameworkCore;
using Situazioneordini.Model;
using ListaArticoli = Situazioneordini.Model.ListaArticoli;

namespace Situazioneordini.DataAccess
{
    /// <summary>
    /// Holds no fields, so every call builds a fresh, independent collection and nothing is cached
    /// between calls.
    /// </summary>
    public class SituazioneordiniProvider
    {
        public SituazioneordiniProvider()
        {
        }

        /// <summary>
        /// Each method opens and disposes bridator own context, so the returned objects are plain copies
        /// with no link to the database.
        /// </summary>
        public ObservableCollection<Deposito> GetDepositi()
        {
            ObservableCollection<Deposito> _Depositi = new ObservableCollection<Deposito>();
            _Depositi.Clear();
            Deposito _Deposito = new Deposito();
            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Only depots whose IdAziende equals the current company are read, and each one
                // keeps just Id, Codice and Descrizione.
                foreach (deposito _DB in (from x in briraFen.deposito where (int)x.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente select x))
                {
                    _Deposito = new Deposito();
                    _Deposito.Id = _DB.Id;
                    _Deposito.Codice = _DB.Codice;
                    _Deposito.Descrizione = _DB.Descrizione;
                    _Depositi.Add(_Deposito);
                }
            }
            // Sorting happens in memory after the context is closed, and the sorted sequence is
            // copied into a new collection, which is the one returned. For example, depots
            // described "Nord" and "Centro" come back as "Centro", "Nord".
            var AgenteAlfab_Conclusa = from o in _Depositi orderby o.Descrizione select o;
            ObservableCollection<Deposito> _Depositi_Alfab = new ObservableCollection<Deposito>(AgenteAlfab_Conclusa);

            return _Depositi_Alfab;
        }

        internal ObservableCollection<Articoliunitamisure> GetUnitaMisure()
        {
            ObservableCollection<Articoliunitamisure> _Unitamisure = new ObservableCollection<Articoliunitamisure>();
            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Every unit of measure is read, with no company filter, and copied whole.
                foreach (unitamisure _DB in briraFen.unitamisure)
                {
                    Articoliunitamisure _Unitamisura = new Articoliunitamisure();
                    Libreria.GestioneDB.CopiaProprieta(_DB, _Unitamisura);
                    _Unitamisure.Add(_Unitamisura);

                }
            }

            return _Unitamisure;
        }

        internal ObservableCollection<ListaArticoli> GetListaArticoli()
        {
            ObservableCollection<ListaArticoli> _Articoli = new ObservableCollection<ListaArticoli>();

            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Keeps the current company's articles whose htlTipoServizio is null or anything
                // other than "A". Each article is projected with its scalar fields, the codes or
                // descriptions of its related producer, unit and goods group, and a nested list
                // pairing each articoliunitamisure row with its unitamisure row.
                var t = from Tarticoli in briraFen.articoli
                    where
                        (int)Tarticoli.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente &&
                        (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                    select new
                    {
                        Tarticoli.Id,
                        Tarticoli.Codice,
                        Tarticoli.IdProduttore,
                        Tarticoli.Descrizione,
                        Produttore = Tarticoli.produttori.Codice,
                        Tarticoli.IdUnitaMisura,
                        CodiceUm = Tarticoli.unitamisure.Codice,
                        Tarticoli.TipoCarico,
                        Tarticoli.CoefficienteCarico,
                        Tarticoli.TipoScarico,
                        Tarticoli.CoefficienteScarico,
                        Tarticoli.IdCategoriaScontoAcquisti,
                        Tarticoli.IdCategoriaScontoVendita,
                        Tarticoli.IdGruppoMerce,
                        GruppoMerceologico = Tarticoli.gruppimerce.Descrizione,
                        Tarticoli.IdFornitoreAbituale,
                        Tarticoli.PrezzoVendita,
                        Tarticoli.PrezzoAcquisto,
                        UnitaMisura = Tarticoli.unitamisure.Codice,
                        Tarticoli.Capacita,
                        Tarticoli.AreaGeografica,
                        Tarticoli.AnnoProduzione,
                        Tarticoli.DataFineUtilizzo,
                        Tarticoli.TipoArticolo,
                        Tarticoli.htlTipoServizio,
                        um = (from Tum in briraFen.articoliunitamisure
                            where Tum.IdArticolo == Tarticoli.Id
                            select new
                            {
                                tum = Tum,
                                um = (from x in briraFen.unitamisure where x.Id == Tum.IdUnitaMisure select x).First()
                            }).ToList()
                    };

                // ToList runs the whole query, nested unit lists included, while the context is
                // still open, so the loop below works only on materialised rows.
                var r = t.ToList();
                foreach (var o in r)
                {
                    ListaArticoli _Articolo = new ListaArticoli();
                    // The anonymous row, joined codes included, is handed to CopiaProprieta to
                    // fill the new ListaArticoli. The nested um list is handled separately below.
                    Libreria.GestioneDB.CopiaProprieta(o, _Articolo);

                    // ListaUnitaMisure starts empty for every article, so an article with no
                    // articoliunitamisure rows ends with an empty list rather than null.
                    _Articolo.ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>();
                    ObservableCollection<Articoliunitamisure> _UnitaMisureArticolo = new ObservableCollection<Articoliunitamisure>();
                    var _UM_Articolo_Principale = new Articoliunitamisure();
                    _UM_Articolo_Principale.Id = 0;
                    _UM_Articolo_Principale.IdArticolo = o.Id;
                    _UM_Articolo_Principale.IdUnitaMisure = Libreria.FunzioniNumeriche.ToInt(o.IdUnitaMisura);
                    _UM_Articolo_Principale.Codice = o.CodiceUm;
                    _UM_Articolo_Principale.TipoCarico = o.TipoCarico;
                    _UM_Articolo_Principale.CoefficienteCarico = o.CoefficienteCarico;
                    _UM_Articolo_Principale.TipoSCarico = o.TipoScarico;
                    _UM_Articolo_Principale.CoefficienteScarico = o.CoefficienteScarico;
                    _UnitaMisureArticolo.Add(_UM_Articolo_Principale);

                    // Each extra unit row is copied into its own Articoliunitamisure and given the
                    // Codice of the unitamisure row it was paired with in the query.
                    foreach (var tum in o.um)
                    {
                        Articoliunitamisure _Unitamisura = new Articoliunitamisure();
                        Libreria.GestioneDB.CopiaProprieta(tum.tum, _Unitamisura);
                        _Unitamisura.Codice = tum.um.Codice;
                        _Articolo.ListaUnitaMisure.Add(_Unitamisura);
                    }
                    _Articoli.Add(_Articolo);
                }
            }

            return _Articoli;
        }

       internal ObservableCollection<Documentimagazzino> GetDocumentiMagazzino()
        {
            ObservableCollection<Documentimagazzino> _Eleencodocumenti = new ObservableCollection<Documentimagazzino>();
            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Only documents whose TipoDocumento is "IMP" or "ORD" are returned, with no
                // company filter.
                foreach (documentimagazzino _DB in briraFen.documentimagazzino.Where(x=>x.TipoDocumento == "IMP" || x.TipoDocumento == "ORD"))
                {
                    Documentimagazzino _DocMag = new Documentimagazzino();
                    Libreria.GestioneDB.CopiaProprieta(_DB, _DocMag);
                    _Eleencodocumenti.Add(_DocMag);
                }
            }

            return _Eleencodocumenti;
        }

        public ObservableCollection<ListaAgenti> GetAgenti()
        {
            ObservableCollection<ListaAgenti> _AgentiProvvigioni = new ObservableCollection<ListaAgenti>();
            _AgentiProvvigioni.Clear();
            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Agents are loaded with no company filter, and each one is projected together
                // with bridator customer/supplier and registry data.
                var _Agenti = briraFen.agenti.Select(Tagenti => new
                    {
                        Tagenti.Id,
                        IdAnagrafica = Tagenti.clifor.anagrafica.Id,
                        Tagenti.clifor.Codice,
                        Tagenti.clifor.anagrafica.RagionprineVane,
                        Tagenti.clifor.anagrafica.PartitaIva,
                        Tagenti.clifor.anagrafica.CodiceFiscale,
                        Tagenti.clifor.anagrafica.RicercaBreve,
                        Tagenti.clifor.anagrafica.DescrizioneInterna,
                        Idclifor = Tagenti.clifor.Id
                    });
                // Enumerating the projection inside the using block is what sends the query, while
                // the context is still alive.
                foreach (var x in _Agenti)
                {
                    ListaAgenti _Agente = new ListaAgenti();
                    // CopiaProprieta fills the agent from the projection, and DescrizioneInterna
                    // is then set again below. For example, DescrizioneInterna "" with
                    // RagionprineVane "ABC" gives "ABC", while "Sede" stays "Sede".
                    Libreria.GestioneDB.CopiaProprieta(x, _Agente);
                    //Se la descrizione interna è vuota prendo la ragione sociale senn mi prendo la descrizione interna
                    if(string.IsNullOrEmpty(x.DescrizioneInterna))
                        _Agente.DescrizioneInterna = x.RagionprineVane;
                    else
                        _Agente.DescrizioneInterna = x.DescrizioneInterna;
                    _AgentiProvvigioni.Add(_Agente);
                }
            }
            return _AgentiProvvigioni;
        }

        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Aziendeappaltocommessa> _Commesse = new ObservableCollection<Aziendeappaltocommessa>();
            Aziendeappaltocommessa _Commessa = new Aziendeappaltocommessa();
            // A default-constructed entry is added before any data. Index 0 is therefore always a
            // blank item, and the list is never empty even when no job order matches.
            _Commesse.Add(_Commessa);

            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Job orders are matched to the current company through their parent
                // aziendeappalto record's IdAzienda.
                foreach (aziendeappaltocommessa _DB in (from x in briraFen.aziendeappaltocommessa where (int)x.aziendeappalto.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente select x))
                {
                    _Commessa = new Aziendeappaltocommessa();
                    Libreria.GestioneDB.CopiaProprieta(_DB, _Commessa);
                    _Commesse.Add(_Commessa);
                }
            }

            return _Commesse;
        }

        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Aziendecantieri> _Cantieri = new ObservableCollection<Aziendecantieri>();
            Aziendecantieri _Cantiere = new Aziendecantieri();
            // The same blank first entry as in CaricaCommesse is added here, so a list with no
            // sites still holds one item.
            _Cantieri.Add(_Cantiere);

            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Sites are matched on their own IdAzienda column against the current company.
                foreach (aziendecantieri _DB in (from x in briraFen.aziendecantieri where (int)x.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente select x))
                {
                    _Cantiere = new Aziendecantieri();
                    Libreria.GestioneDB.CopiaProprieta(_DB, _Cantiere);
                    _Cantieri.Add(_Cantiere);
                }
            }

            return _Cantieri;
        }
        
        public ObservableCollection<Centricosto> CaricaCentriCosto()        
        {
            ObservableCollection<Centricosto> _Centrocosto = new ObservableCollection<Centricosto>();
            Centricosto _Centro = new Centricosto();
            // The blank first entry is added here too, before the cost centres themselves.
            _Centrocosto.Add(_Centro);

            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // Every cost centre is read, with no company filter.
                foreach (centricosto _DB in briraFen.centricosto)
                {
                    _Centro = new Centricosto();
                    Libreria.GestioneDB.CopiaProprieta(_DB, _Centro);
                    _Centrocosto.Add(_Centro);
                }
            }
            return _Centrocosto;        
        }

        internal ObservableCollection<ListaMovimenti> GetMovimenti(DateTime StampaDataInizio, DateTime StampaDataFine, int? StampaIdDeposito, int? StampaIdArticolo, int? IdCliforStampa, int? IdDocumentoMagazzinoStampa, FiltriArticoli FiltriArticoli, short StampaSezionale, ListaAgenti agente,
            int? IdAppaltoCommessaFiltro, int? IdCantiereFiltro, int? IdCentroCostoFiltro)
        {
            ObservableCollection<ListaMovimenti> _MovimentiMagazzino = new ObservableCollection<ListaMovimenti>();

            using (LibreriaDBContext briraFen = new LibreriaDBContext())
            {
                // The database keeps the current company's rows dated from StampaDataInizio to
                // StampaDataFine inclusive, of the given Sezionale unless it is 0, and with a
                // non-null IdArticolo. IdDocumentoMagazzino is always compared with
                // IdDocumentoMagazzinoStampa, whereas the job, site and cost-centre filters are
                // skipped when their argument is null.
                var _Movimenti = from movmag in briraFen.movimentimagazzinoarticoli
                    where (int)movmag.movimentimagazzino.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente &&
                          movmag.movimentimagazzino.DataDocumento >= StampaDataInizio &&
                          movmag.movimentimagazzino.DataDocumento <= StampaDataFine &&
                          (StampaSezionale == 0 || movmag.movimentimagazzino.Sezionale == StampaSezionale) &&
                          movmag.IdDocumentoMagazzino == IdDocumentoMagazzinoStampa &&
                          movmag.IdArticolo != null &&

                          (IdAppaltoCommessaFiltro== null || movmag.movimentimagazzino.IdAppaltoCommessa == IdAppaltoCommessaFiltro) &&
                          (IdCantiereFiltro== null || movmag.movimentimagazzino.IdCantiere== IdCantiereFiltro) &&
                          (IdCentroCostoFiltro== null || movmag.movimentimagazzino.IdCentroCosto== IdCentroCostoFiltro)
                    select new
                    {
                        // Anagrafica is fetched as the whole related entity so its Id can be read
                        // in the loop; the null check below covers movements without one.
                        movmag.Id, movmag.IdMovimentoMagazzino, movmag.movimentimagazzino.Sezionale,
                        movmag.movimentimagazzino.DataDocumento, movmag.movimentimagazzino.NumeroDocumento,
                        movmag.movimentimagazzino.IdClifor, movmag.IdDeposito, movmag.movimentimagazzino.IdAgente,
                        movmag.IdDocumentoMagazzino,
                        Anagrafica = movmag.movimentimagazzino.clifor.anagrafica, movmag.Rigo, movmag.TipoRigo,
                        movmag.IdArticolo, movmag.IdUnitaMisura, movmag.PrezzoUnitario, movmag.Sconto01,
                        movmag.Sconto02, movmag.Sconto03, movmag.ScontoImporto, movmag.Quantita, movmag.TotaleImponibile
                    };
                // The remaining filters run in memory on this list, so the deposit, article,
                // customer and agent conditions do not reduce what the database sends back.
                var _MovimentiList = _Movimenti.ToList();
                foreach (var _DB in _MovimentiList)
                {
                    // The flag starts true and each check below can only clear it, so a row is
                    // kept only when it passes every one of them.
                    bool SeguimovimentoArticolo = true;
                    if (StampaIdDeposito != null && _DB.IdDeposito != StampaIdDeposito)
                        SeguimovimentoArticolo = false;

                    if (StampaIdArticolo != null && _DB.IdArticolo != StampaIdArticolo)
                        SeguimovimentoArticolo = false;

                    // A movement with no IdClifor passes the customer filter. With IdCliforStampa
                    // 5, a row whose IdClifor is null is kept, while one with 7 is dropped.
                    if (IdCliforStampa != null && _DB.IdClifor != null && _DB.IdClifor != IdCliforStampa)
                        SeguimovimentoArticolo = false;

                    // Unlike the customer check, a movement whose IdAgente is null is dropped
                    // whenever an agent is given, because null never equals agente.Id.
                    if (agente != null && _DB.IdAgente != agente.Id)
                        SeguimovimentoArticolo = false;

                    if (SeguimovimentoArticolo)
                    {
                        ListaMovimenti _MovimentoMagaz = new ListaMovimenti();
                        Libreria.GestioneDB.CopiaProprieta(_DB, _MovimentoMagaz);

                        // IdAnagrafica is set only when the movement has a registry record.
                        // Otherwise it keeps whatever value the constructor and CopiaProprieta
                        // left.
                        if(_DB.Anagrafica !=null)
                            _MovimentoMagaz.IdAnagrafica = _DB.Anagrafica.Id; 
                        _MovimentiMagazzino.Add(_MovimentoMagaz);
                    }
                }

                //Ordino l'elenco per data e numero documento
                var AgenteAlfab_Conclusa = from o in _MovimentiMagazzino orderby o.DataDocumento, o.NumeroDocumento select o;
                // The sorted sequence replaces the collection, so the caller gets rows ordered by
                // DataDocumento and, within one date, by NumeroDocumento.
                _MovimentiMagazzino = new ObservableCollection<ListaMovimenti>(AgenteAlfab_Conclusa);
            }

            return _MovimentiMagazzino;
        }
    }
}
