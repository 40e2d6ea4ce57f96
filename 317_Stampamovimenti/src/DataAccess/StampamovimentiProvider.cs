/*
 * Reads warehouse data from the database and turns it into observable collections of view models
 * for a stock movement print screen. Each method opens its own short-lived LibreriaDBContext (or
 * LibreriaSystemContext for users) and closes it before returning. Rows are mostly copied into the
 * target models by Dati.CopiaProprieta, which matches properties by name. Lookup lists for
 * deposits, units, articles, document types, agents, job orders, sites, cost centres and users are
 * loaded separately. GetMovimenti then applies the chosen filters to the movement rows. The class
 * holds no state, so the methods can be called in any order.
 */
using Stampamovimenti.Model;
using System.Collections.ObjectModel;
using System.Data;
using Dati = Libreria.GestioneDB;
using System;
using Libreria;
using System.Linq;
using Libreria.DataContext;
using System.Windows;
using System.Linq.Expressions;
using Isola = Libreria.Model;
using LibreriaMagazzino.Model;
using Microsoft.EntityFrameworkCore;
using Tabelle = Libreria.GestioneTabelle.Tabelle;

namespace Stampamovimenti.DataAccess
{
    /// <summary>
    /// Stateless provider: every call builds its own database context, so instances can be shared
    /// or recreated freely.
    /// </summary>
    public class StampamovimentiProvider
    {
        public StampamovimentiProvider()
        {
        }

        #region Depositi
        /// <summary>
        /// Returns the current company's deposits, sorted by Descrizione, with only Id, Codice and
        /// Descrizione filled in.
        /// </summary>
        public ObservableCollection<Deposito> GetDepositi()
        {
            ObservableCollection<Deposito> ListaDepositi = new ObservableCollection<Deposito>();
            ListaDepositi.Clear();
            Deposito tDocumento = new Deposito { };
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // Only deposits whose IdAziende matches InfoGlobali.IdAziendaCorrente are read, so
                // the result depends on the company selected at the time of the call.
                var depositi = BRIRAFEN.deposito
                                        .Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente);
                foreach (var StampaDepositi in depositi)
                {
                    tDocumento = new Deposito()
                    {
                        Id = StampaDepositi.Id,
                        Codice = StampaDepositi.Codice,
                        Descrizione = StampaDepositi.Descrizione,
                    };
                    ListaDepositi.Add(tDocumento);
                }
            }
            // Sorting happens in memory after the context is disposed, and a new collection is
            // returned, not the one filled in the loop.
            ObservableCollection<Deposito> TabelleOrdinate = new ObservableCollection<Deposito>(ListaDepositi.OrderBy(o => o.Descrizione));
            return TabelleOrdinate;
        }
        #endregion

        #region UM
        /// <summary>
        /// Loads every unit of measure, with no company filter, copying each entity into an
        /// Articoliunitamisure by matching property names.
        /// </summary>
        internal ObservableCollection<Articoliunitamisure> GetUnitaMisure()
        {
            ObservableCollection<Articoliunitamisure> list = new ObservableCollection<Articoliunitamisure>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var unitamisure in BRIRAFEN.unitamisure)
                {
                    Articoliunitamisure tTableList = new Articoliunitamisure();
                    Dati.CopiaProprieta<Libreria.Model.unitamisure, Articoliunitamisure>(unitamisure, tTableList);
                    list.Add(tTableList);
                }
            }
            return list;
        }
        #endregion

        #region ListaArticoli
        /// <summary>
        /// Builds the current company's article list, each article carrying its own list of
        /// alternative units of measure.
        /// </summary>
        internal ObservableCollection<ListaArticoli> GetListaArticoli()
        {
            var list = new ObservableCollection<ListaArticoli>();

            using (var BRIRAFEN = new LibreriaDBContext())
            {
                // Articles whose htlTipoServizio is exactly "A" are excluded, while those with a
                // null value are kept through the explicit null test.
                var items = BRIRAFEN.articoli.Where(Tarticoli => Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente)
                    .Where(Tarticoli => Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                    .Select(Tarticoli => new
                    {
                        Id = Tarticoli.Id,
                        Codice = Tarticoli.Codice,
                        IdProduttore = Tarticoli.IdProduttore,
                        Descrizione = Tarticoli.Descrizione,
                        Produttore = Tarticoli.produttori.Codice,
                        IdUnitaMisura = Tarticoli.IdUnitaMisura,
                        CodiceUm = Tarticoli.unitamisure.Codice,
                        TipoCarico = Tarticoli.TipoCarico,
                        CoefficienteCarico = Tarticoli.CoefficienteCarico,
                        TipoScarico = Tarticoli.TipoScarico,
                        CoefficienteScarico = Tarticoli.CoefficienteScarico,
                        IdCategoriaScontoAcquisti = Tarticoli.IdCategoriaScontoAcquisti,
                        IdCategoriaScontoVendita = Tarticoli.IdCategoriaScontoVendita,
                        IdGruppoMerce = Tarticoli.IdGruppoMerce,
                        GruppoMerceologico = Tarticoli.gruppimerce.Descrizione,
                        IdFornitoreAbituale = Tarticoli.IdFornitoreAbituale,
                        PrezzoVendita = Tarticoli.PrezzoVendita,
                        PrezzoAcquisto = Tarticoli.PrezzoAcquisto,
                        UnitaMisura = Tarticoli.unitamisure.Codice,
                        Capacita = Tarticoli.Capacita,
                        AreaGeografica = Tarticoli.AreaGeografica,
                        AnnoProduzione = Tarticoli.AnnoProduzione,
                        DataFineUtilizzo = Tarticoli.DataFineUtilizzo,
                        TipoArticolo = Tarticoli.TipoArticolo,
                        htlTipoServizio = Tarticoli.htlTipoServizio,
                        um = BRIRAFEN.articoliunitamisure
                                                .Where(Tum => Tum.IdArticolo == Tarticoli.Id)
                                                .Select(Tum => new
                                                {
                                                    Tum,
                                                    um = BRIRAFEN.unitamisure
                                                                .First(x => x.Id == Tum.IdUnitaMisure)
                                                }).ToList()
                    }).ToList();

                foreach (var dati in items)
                {
                    ListaArticoli tTableList = new ListaArticoli();
                    // Copies the projected fields with matching names into ListaArticoli; the
                    // nested um list is handled by hand below.
                    Dati.CopiaProprieta(dati, tTableList);

                    // The unit list is created for every article, so an article with no extra
                    // units gets an empty collection rather than null.
                    tTableList.ListaUnitaMisure = new ObservableCollection<Articoliunitamisure>();

                    foreach (var item in dati.um)
                    {
                        Articoliunitamisure tTableList2 = new Articoliunitamisure();
                        Dati.CopiaProprieta(item.Tum, tTableList2);

                        // Codice comes from the joined unit of measure, because the link row
                        // copied above does not supply it.
                        tTableList2.Codice = item.um.Codice;

                        tTableList.ListaUnitaMisure.Add(tTableList2);
                    }
                    list.Add(tTableList);
                }
            }
            return list;
        }
        #endregion

        #region Documenti Magazzino
        /// <summary>
        /// Loads every warehouse document type, with no company filter, copying each into a
        /// Documentimagazzino.
        /// </summary>
        internal ObservableCollection<Documentimagazzino> GetDocumentiMagazzino()
        {
            ObservableCollection<Documentimagazzino> list = new ObservableCollection<Documentimagazzino>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var documentimgazzino in BRIRAFEN.documentimagazzino)
                {
                    Documentimagazzino tTableList = new Documentimagazzino();
                    Dati.CopiaProprieta<Libreria.Model.documentimagazzino, Documentimagazzino>(documentimgazzino, tTableList);
                    list.Add(tTableList);
                }
            }
            return list;
        }
        #endregion

        #region Agenti
        /// <summary>
        /// Loads all agents, with no company filter, flattening each one's clifor and anagrafica
        /// data into a ListaAgenti.
        /// </summary>
        public ObservableCollection<ListaAgenti> GetAgenti()
        {
            ObservableCollection<ListaAgenti> ListaAgenti_ = new ObservableCollection<ListaAgenti>();

            ListaAgenti_.Clear();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var model = BRIRAFEN.agenti
                .Select(Tagenti => new
                {
                    Id = Tagenti.Id,
                    IdAnagrafica = Tagenti.clifor.anagrafica.Id,
                    Codice = Tagenti.clifor.Codice,
                    RagionprineVane = Tagenti.clifor.anagrafica.RagionprineVane,
                    PartitaIva = Tagenti.clifor.anagrafica.PartitaIva,
                    CodiceFiscale = Tagenti.clifor.anagrafica.CodiceFiscale,
                    RicercaBreve = Tagenti.clifor.anagrafica.RicercaBreve,
                    DescrizioneInterna = Tagenti.clifor.anagrafica.DescrizioneInterna,
                    Idclifor = Tagenti.clifor.Id
                });

                foreach (var StampaAgenti in model)
                {
                    ListaAgenti tAgenti_ = new ListaAgenti();
                    Dati.CopiaProprieta(StampaAgenti, tAgenti_);

                    // When the internal description is null or empty, the company name is shown in
                    // bridator place.
                    if (string.IsNullOrEmpty(StampaAgenti.DescrizioneInterna))
                        tAgenti_.DescrizioneInterna = StampaAgenti.RagionprineVane;
                    else
                        tAgenti_.DescrizioneInterna = StampaAgenti.DescrizioneInterna;

                    ListaAgenti_.Add(tAgenti_);
                }
            }
            return ListaAgenti_;
        }
        #endregion

        #region Commesse
        /// <summary>
        /// Returns the current company's job orders, preceded by one empty Aziendeappaltocommessa,
        /// so the list holds at least one element even when the company has none.
        /// </summary>
        public ObservableCollection<Aziendeappaltocommessa> CaricaCommesse()
        {
            ObservableCollection<Aziendeappaltocommessa> listAppalto = new ObservableCollection<Aziendeappaltocommessa>();
            Aziendeappaltocommessa appalto = new Aziendeappaltocommessa();
            listAppalto.Add(appalto);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The company filter goes through the parent aziendeappalto row, since the
                // commessa row is matched on aziendeappalto.IdAzienda.
                foreach (var aziendeappaltocommessa in BRIRAFEN.aziendeappaltocommessa
                                                                .Where(x => x.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    appalto = new Aziendeappaltocommessa();
                    Dati.CopiaProprieta<Libreria.Model.aziendeappaltocommessa, Aziendeappaltocommessa>(aziendeappaltocommessa, appalto);
                    listAppalto.Add(appalto);
                }
            }
            return listAppalto;
        }
        #endregion

        #region Cantieri
        /// <summary>
        /// Returns the current company's sites, preceded by one empty Aziendecantieri, so the list
        /// is never empty.
        /// </summary>
        public ObservableCollection<Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Aziendecantieri> listCantiere = new ObservableCollection<Aziendecantieri>();
            Aziendecantieri aziendacantieri = new Aziendecantieri();
            listCantiere.Add(aziendacantieri);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var aziendecantieri in BRIRAFEN.aziendecantieri
                                                    .Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    aziendacantieri = new Aziendecantieri();
                    Dati.CopiaProprieta<Libreria.Model.aziendecantieri, Aziendecantieri>(aziendecantieri, aziendacantieri);
                    listCantiere.Add(aziendacantieri);
                }
            }

            return listCantiere;
        }
        #endregion

        #region Centri di costo
        /// <summary>
        /// Returns all cost centres, preceded by one empty Centricosto; unlike sites and job
        /// orders, no company filter is applied.
        /// </summary>
        public ObservableCollection<Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Centricosto> listCentriCosto = new ObservableCollection<Centricosto>();
            Centricosto centricosto = new Centricosto();
            listCentriCosto.Add(centricosto);

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                foreach (var aziendecentricosto in BRIRAFEN.centricosto)
                {
                    centricosto = new Centricosto();
                    Dati.CopiaProprieta<Libreria.Model.centricosto, Centricosto>(aziendecentricosto, centricosto);
                    listCentriCosto.Add(centricosto);
                }
            }
            return listCentriCosto;
        }
        #endregion

        #region Utenti
        /// <summary>
        /// Returns code and description of the users whose LicenzaUso equals InfoGlobali.LicenzaUso
        /// converted to int, read through the system context.
        /// </summary>
        public ObservableCollection<Tabelle> GetUtenti()
        {
            using (LibreriaSystemContext BRIRAFEN = new LibreriaSystemContext())
            {
                var limite = BRIRAFEN.utenti.Where(users => users.LicenzaUso == Convert.ToInt32(InfoGlobali.LicenzaUso))
                    .Select(users => new Tabelle
                    {
                        Codice = users.Codice,
                        Descrizione = users.Descrizione
                    });
                // The ObservableCollection constructor enumerates the query here, inside the using
                // block, so the rows are read before the context is disposed.
                return new ObservableCollection<Tabelle>(limite);
            }
        }
        #endregion

        #region CaricaMagazzino
        /// <summary>
        /// Returns the article rows of warehouse movements that pass every filter, ordered for
        /// printing. Null filter parameters, and a StampaSezionale of 0, mean that filter is not
        /// applied. Precondition: listadepositi and listadocmag must hold an entry for every
        /// deposit and document type id found in the movements, because First throws when no entry
        /// matches.
        /// </summary>
        internal ObservableCollection<ListaStampa> GetMovimenti(
            DateTime StampaDataInizio, DateTime StampaDataFine,
            ObservableDepositiiList listadepositi, int? StampaIdArticolo,
            int? IdCliforStampa,
            ObservableDocmagiList listadocmag,
            FiltriArticoli FiltriArticoli, short StampaSezionale,
            bool? swStampaValori, bool swValoriZero, bool swPrezziIvati,
            ListaAgenti agente, int? IdAppaltoCommessaFiltro, int? IdCantiereFiltro, int? IdCentroCostoFiltro,
            int? iddepositoprovenienza)
        {
            ObservableCollection<ListaStampa> list = new ObservableCollection<ListaStampa>();
            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                //timeout command
                BRIRAFEN.Database.SetCommandTimeout(600);

                //estrae tutti i movimenti del periodo richiesto
                var model = BRIRAFEN.movimentimagazzinoarticoli
                    //filtra il movimento magazzino
                    .Where(movmag => movmag.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente)
                    //filtra il periodo richiesto
                    .Where(movmag => movmag.movimentimagazzino.DataDocumento >= StampaDataInizio && movmag.movimentimagazzino.DataDocumento <= StampaDataFine)
                    //filtra il sezionale
                    .Where(movmag => StampaSezionale == 0 || movmag.movimentimagazzino.Sezionale == StampaSezionale)
                    //filtra cantiere, commessa e centro di costo
                    .Where(movmag => (IdAppaltoCommessaFiltro == null || movmag.movimentimagazzino.IdAppaltoCommessa == IdAppaltoCommessaFiltro)
                                        && (IdCantiereFiltro == null || movmag.movimentimagazzino.IdCantiere == IdCantiereFiltro)
                                        && (IdCentroCostoFiltro == null || movmag.movimentimagazzino.IdCentroCosto == IdCentroCostoFiltro))
                    //filtra eventuali articoli in riga
                    .Where(movmag => movmag.IdArticolo != null)
                    //tolgo i dati che non mi servono
                    .Select(movmag => new
                    {
                        movmag.Id,
                        movmag.IdMovimentoMagazzino,
                        movmag.movimentimagazzino.Sezionale,
                        movmag.movimentimagazzino.DataDocumento,
                        movmag.movimentimagazzino.NumeroDocumento,
                        movmag.movimentimagazzino.IdClifor,
                        movmag.IdDeposito,
                        movmag.movimentimagazzino.IdAgente,
                        IdDepositoMovmag = movmag.movimentimagazzino.IdDeposito,
                        movmag.movimentimagazzino.IdDepositoCollegato,
                        movmag.IdDocumentoMagazzino,
                        DocumentoMagazzino = movmag.documentimagazzino.Codice,
                        movmag.Rigo,
                        movmag.TipoRigo,
                        movmag.IdArticolo,
                        movmag.IdUnitaMisura,
                        movmag.Sconto01,
                        movmag.Sconto02,
                        movmag.Sconto03,
                        movmag.ScontoImporto,
                        movmag.Quantita,
                        movmag.QuantitaImputata,
                        movmag.PrezzoUnitario,
                        movmag.PrezzoUnitarioImputato,
                        movmag.PrezzoUnitarioIvato,
                        movmag.TotaleImponibile,
                        movmag.TotaleImposta,
                        Produttore = movmag.articoli.produttori.Codice,
                        Utente = movmag.movimentimagazzino.Utente,
                        UtenteModifica = movmag.movimentimagazzino.UtenteModifica,
                        movmag.DescrizioneAggiuntiva,
                        idDestinazione = movmag.movimentimagazzino.IdDestinazione
                    }).ToList();

                foreach (var item in model)
                {

                    // A row starts as accepted, and each filter that fails clears the flag; the
                    // flag is never set back to true, so a row must pass all filters.
                    bool swTrovata = true;
                    //se devono controllare per depositi
                    if (listadepositi.Where(x => x.IsSelected).Count() != 0 && (FunzioniNumeriche.IsNullOrZero(item.IdDeposito) || listadepositi.First(x => x.Id == item.IdDeposito).IsSelected == false))
                        swTrovata = false;
                    if (StampaIdArticolo != null && item.IdArticolo != StampaIdArticolo)
                        swTrovata = false;
                    if (IdCliforStampa != null && item.IdClifor != IdCliforStampa)
                        swTrovata = false;

                    // && binds tighter than ||, so a row with a null or zero IdDocumentoMagazzino
                    // is always rejected, even when no document type is selected. Example:
                    // IdDocumentoMagazzino 0 is rejected; 7 with nothing selected is kept; 7 with
                    // only 3 selected is rejected.
                    if (FunzioniNumeriche.IsNullOrZero(item.IdDocumentoMagazzino) || listadocmag.Where(x => x.IsSelected).Count() != 0 && listadocmag.First(x => x.Id == item.IdDocumentoMagazzino).IsSelected == false)
                        swTrovata = false;

                    if (agente != null && item.IdAgente != agente.Id)
                        swTrovata = false;

                    // With swValoriZero set, only rows whose imputed unit price is null or zero
                    // are kept.
                    if (swValoriZero && !FunzioniNumeriche.IsNullOrZero(item.PrezzoUnitarioImputato))
                        swTrovata = false;

                    // The source-deposit filter compares the movement header's IdDeposito, not the
                    // row's IdDeposito used by the deposit list filter above.
                    if (!FunzioniNumeriche.IsNullOrZero(iddepositoprovenienza) && item.IdDepositoMovmag != iddepositoprovenienza)
                        swTrovata = false;

                    if (swTrovata)
                    {
                        ListaStampa tDati = new ListaStampa();
                        // Fields are copied by name from the anonymous row; idDestinazione is then
                        // set on its own line.
                        Dati.CopiaProprieta(item, tDati);
                        tDati.idDestinazione = item.idDestinazione;

                        // With swPrezziIvati set, the VAT-inclusive unit price replaces the net
                        // one for every kept row.
                        if (swPrezziIvati)
                            tDati.PrezzoUnitario = item.PrezzoUnitarioIvato;

                        // swStampaValori is nullable, and only true switches to imputed values;
                        // null behaves like false. Example: Quantita 10, QuantitaImputata 8,
                        // PrezzoUnitario 5, imputed 4.5, VAT-inclusive 6.1. With values on and
                        // prices net the row prints 8 at 4.5; with values on and prices
                        // VAT-inclusive it prints 8 at 6.1; with values off and prices
                        // VAT-inclusive it prints 10 at 6.1.
                        if (swStampaValori == true)
                        {
                            tDati.Quantita = item.QuantitaImputata;
                            if (swPrezziIvati)
                                tDati.PrezzoUnitario = item.PrezzoUnitarioIvato;
                            else
                                tDati.PrezzoUnitario = item.PrezzoUnitarioImputato;
                        }
                        list.Add(tDati);
                    }

                }
            }

            // Rows are sorted by date, then document number, then document type code, then line
            // number, so the lines of a document stay together and in order.
            return new ObservableCollection<ListaStampa>(list.OrderBy(d => d.DataDocumento).ThenBy(n => n.NumeroDocumento).ThenBy(i => i.DocumentoMagazzino).ThenBy(y => y.Rigo));
        }
        #endregion

        #region Destinazione
        /// <summary>
        /// Returns the IdAnagrafica of the clifordestinazioni row with the given Id, or 0 when
        /// there is no such row.
        /// </summary>
        internal int GetDestinazione(int id)
        {
            var ret = 0;

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                var model = BRIRAFEN.clifordestinazioni.Where(Tdestinazioni => Tdestinazioni.Id == id)
                    .Select(Tdestinazioni => new
                    {
                        Tdestinazioni.IdAnagrafica
                    }).ToList();

                // Id is matched exactly, so at most the first match is used; the loop breaks after
                // one assignment and otherwise leaves ret at 0.
                foreach (var StampaRuoli in model)
                {
                    ret = StampaRuoli.IdAnagrafica;
                    break;
                }
            }
            return ret;
        }
        #endregion
    }
}
