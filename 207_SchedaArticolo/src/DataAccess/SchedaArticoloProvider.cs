/*
 * Loads lookup lists (depositi, articoli, documentimagazzino, commesse, cantieri, centri di costo)
 * and the movements of one article from LibreriaDBContext, turning each entity or projected row
 * into a model object for binding. All methods except GetDocumentiMagazzino and CaricaCentriCosto
 * filter by InfoGlobali.IdAziendaCorrente, so that value must be set before they are called. Most
 * copying goes through GestioneDB.CopiaProprieta, while GetDepositi sets its three fields by hand.
 * The three Carica methods put a blank item first, and GetMovimenti mixes database filters with
 * one in-memory filter before sorting.
 */
using System;
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using SchedaArticolo.Model;
using Libreria.DataContext;
using Libreria;

namespace SchedaArticolo.DataAccess
{
    /// <summary>
    /// Each method opens and disposes bridator own context, so the returned collections are detached
    /// copies and changes to them are not saved.
    /// </summary>
    public class SchedaArticoloProvider
    {

        public SchedaArticoloProvider()
        {
         
        }
        /// <summary>
        /// Reads the current company's deposits, maps Id, Codice and Descrizione by hand and
        /// returns a new collection sorted by Descrizione rather than the list that was filled.
        /// </summary>
        public ObservableCollection<Model.Deposito> GetDepositi()
        {
            ObservableCollection<Model.Deposito> listaDepositi = new ObservableCollection<Model.Deposito>();
          
            listaDepositi.Clear();
            Model.Deposito deposito = new Model.Deposito();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The company filter is part of the query, so deposits of other companies are
                // never loaded.
                foreach (Libreria.Model.deposito deposito1 in ctx.deposito.Where(x => x.IdAziende == InfoGlobali.IdAziendaCorrente))
                {
                    deposito = new Model.Deposito();
                    deposito.Id = deposito1.Id;
                    deposito.Codice = deposito1.Codice;
                    deposito.Descrizione = deposito1.Descrizione;
                    listaDepositi.Add(deposito);
                }

            }
            // Sorting runs in memory after the context is disposed, and OrderBy is stable, so
            // deposits with equal Descrizione keep the order the database returned.
            ObservableCollection<Deposito> deposito2 = new ObservableCollection<Deposito>(listaDepositi.OrderBy(o => o.Descrizione));
            return deposito2;
        }
        /// <summary>
        /// Returns the current company's articles in database order, with the producer code
        /// resolved through the produttori navigation.
        /// </summary>
        internal ObservableCollection<ListaArticoli> GetListaArticoli()
        {
            ObservableCollection<ListaArticoli> listaarticoli = new ObservableCollection<ListaArticoli>();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The htlTipoServizio test keeps articles whose value is null as well as any value
                // other than "A", so only "A" articles are left out.
                var contextQuery = (
                    from Tarticoli in ctx.articoli  where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente &&(Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A") 
                        select new
                        {
                            Tarticoli.Id,
                            Tarticoli.Codice,
                          Tarticoli.IdProduttore,
                            Tarticoli.Descrizione,
                            Produttore = Tarticoli.produttori.Codice,
                            Tarticoli.Capacita,
                            Tarticoli.PrezzoAcquisto,
                            Tarticoli.PrezzoVendita,
                        }
                   ).ToList();
                ListaArticoli articolo;
                foreach (var articoli in contextQuery)
                {
                    articolo = new ListaArticoli();
                    GestioneDB.CopiaProprieta(articoli, articolo);
                    listaarticoli.Add(articolo);
                }
            }
            ObservableCollection<Model.ListaArticoli>Articoli= listaarticoli;
            return Articoli;
        }

        /// <summary>
        /// Loads every documentimagazzino row with no company filter and no ordering, one model
        /// copy per row.
        /// </summary>
        internal ObservableCollection<Documentimagazzino> GetDocumentiMagazzino()
        {
            ObservableCollection<Model.Documentimagazzino> docmag = new ObservableCollection<Model.Documentimagazzino>();
           
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Libreria.Model.documentimagazzino docmag1 in ctx.documentimagazzino)
                {
                    Model.Documentimagazzino docmag2 = new Model.Documentimagazzino();
                    GestioneDB.CopiaProprieta(docmag1, docmag2);
                    docmag.Add(docmag2);
                }
            }
            return docmag;
        }

        /// <summary>
        /// The list starts with a default Aziendeappaltocommessa, so it always has at least one
        /// item; with two matching commesse the result has three.
        /// </summary>
        public ObservableCollection<Model.Aziendeappaltocommessa>CaricaCommesse()
        {
            ObservableCollection<Model.Aziendeappaltocommessa> this_list = new ObservableCollection<Model.Aziendeappaltocommessa>();
            Model.Aziendeappaltocommessa aziende = new Model.Aziendeappaltocommessa(); this_list.Add(aziende);
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // The company is reached through the aziendeappalto navigation rather than a
                // column on the commessa itself.
                foreach (Libreria.Model.aziendeappaltocommessa app in ctx.aziendeappaltocommessa.Where(x => x.aziendeappalto.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                 aziende = new Model.Aziendeappaltocommessa();
                    GestioneDB.CopiaProprieta(app, aziende);
                    this_list.Add(aziende);
                }
            }

            return this_list;
        }


        /// <summary>
        /// Same blank-first pattern as CaricaCommesse, but the company is matched on the cantiere's
        /// own IdAzienda.
        /// </summary>
        public ObservableCollection<Model.Aziendecantieri> CaricaCantieri()
        {
            ObservableCollection<Model.Aziendecantieri> this_list = new ObservableCollection<Model.Aziendecantieri>();
            Model.Aziendecantieri aziende = new Model.Aziendecantieri(); this_list.Add(aziende);
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Libreria.Model.aziendecantieri app in ctx.aziendecantieri.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    aziende = new Model.Aziendecantieri();
                    GestioneDB.CopiaProprieta(app, aziende);
                    this_list.Add(aziende);
                }
            }
            return this_list;
        }

    
        /// <summary>
        /// Same blank-first pattern, but every centricosto row is loaded, whichever company is
        /// current.
        /// </summary>
        public ObservableCollection<Model.Centricosto> CaricaCentriCosto()
        {
            ObservableCollection<Model.Centricosto> this_list = new ObservableCollection<Model.Centricosto>();
            Model.Centricosto aziende = new Model.Centricosto(); this_list.Add(aziende);
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                foreach (Libreria.Model.centricosto app in ctx.centricosto)
                {
                    aziende = new Model.Centricosto();
                    GestioneDB.CopiaProprieta(app, aziende);
                    this_list.Add(aziende);
                }
            }
            return this_list;
        }
        //MOV MAG--------------------------------------------
        internal ObservableCollection<ListaStampa> GetMovimenti(DateTime StampaDataInizio, DateTime StampaDataFine, int StampaIdDeposito, int StampaIdArticolo, int? IdDocumentoMagazzinoStampa, short StampaSezionale, int? IdAppaltoCommessaFiltro,int? IdCantiereFiltro ,int? IdCentroCostoFiltro)
        {
            // Collects the movements of one article in one deposit for the report, applying the
            // optional filters and returning them sorted by date and number.
            ObservableCollection<ListaStampa> this_list = new ();
            using (LibreriaDBContext ctx = new LibreriaDBContext())
            {
                // Both date bounds are inclusive and compared as full DateTime values;
                // StampaSezionale 0 and a null commessa, cantiere or centro di costo each mean no
                // filter, while article and deposit must match exactly.
                var contextQuery = (from movmag in ctx.movimentimagazzinoarticoli
                                    .Where(movmag => movmag.movimentimagazzino.IdAzienda == InfoGlobali.IdAziendaCorrente)
                                    .Where(movmag => movmag.movimentimagazzino.DataDocumento >= StampaDataInizio && movmag.movimentimagazzino.DataDocumento <= StampaDataFine)
                                    .Where(movmag => (StampaSezionale == 0 || movmag.movimentimagazzino.Sezionale == StampaSezionale))
                                    .Where(movmag => movmag.IdArticolo == StampaIdArticolo)
                                    .Where(movmag => movmag.IdDeposito == StampaIdDeposito)
                                     .Where(movmag => (IdAppaltoCommessaFiltro == null || movmag.movimentimagazzino.IdAppaltoCommessa == IdAppaltoCommessaFiltro))
                                     .Where(movmag => (IdCantiereFiltro == null || movmag.movimentimagazzino.IdCantiere == IdCantiereFiltro))
                                     .Where(movmag => (IdCentroCostoFiltro == null || movmag.movimentimagazzino.IdCentroCosto == IdCentroCostoFiltro))


                                    select new
                                    {
                                        // Only these fields reach ListaStampa; date and number
                                        // come from the parent movimentimagazzino header,
                                        // Produttore from the article's producer.
                                        movmag.movimentimagazzino.DataDocumento,
                                        movmag.movimentimagazzino.NumeroDocumento,
                                        movmag.IdDocumentoMagazzino,
                                        movmag.Quantita,
                                        movmag.TotaleImponibile,
                                        Produttore = movmag.articoli.produttori.Codice,
                                        movmag.DescrizioneAggiuntiva
                                    }
                       ).ToList();
                ListaStampa movimento;
                foreach (var dati in contextQuery)

                {
      
                        bool daStampare = true;
                        
                        // The document filter is applied in memory after ToList: with
                        // IdDocumentoMagazzinoStampa 3 only rows with IdDocumentoMagazzino 3 are
                        // kept, and with null every row is kept.
                        if (IdDocumentoMagazzinoStampa.HasValue && dati.IdDocumentoMagazzino != IdDocumentoMagazzinoStampa)
                            daStampare = false;
                        if (daStampare)
                        {
                            movimento = new ListaStampa();
                            GestioneDB.CopiaProprieta(dati, movimento);
                            this_list.Add(movimento);
                        }
                }

            }
            // The result is ordered by DataDocumento, then by NumeroDocumento for movements on the
            // same date.
            return new(this_list.OrderBy(o => o.DataDocumento).ThenBy(x => x.NumeroDocumento));
          }


    }
}
