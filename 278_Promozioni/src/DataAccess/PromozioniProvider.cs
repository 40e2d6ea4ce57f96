/*
 * Reads and writes the current company's promotions and their detail rows, along with the lookup
 * lists used to fill those rows: price lists, articles, barcodes and leaf merchandise groups. Each
 * method creates a LibreriaDBContext in a using block, copies entity rows into model objects held
 * in ObservableCollections, and disposes the context before returning. Saves and deletes go
 * through Libreria.GestioneDB.Salvadati and return its bool result. Most reads filter on
 * Libreria.InfoGlobali.IdAziendaCorrente as it stands at call time. Aggiorna and AggiornaDettaglio
 * write the key from the save back into the caller's model, so a new header's Id can then be used
 * for its detail rows.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Collections.ObjectModel;
using Promozioni.Model;
using Libreria.DataContext;

namespace Promozioni.DataAccess
{
    /// <summary>
    /// Data access for promotions and their detail rows. Every method opens bridator own short-lived
    /// LibreriaDBContext, so no entity is tracked between calls and each save works on a fresh
    /// context.
    /// </summary>
    public class PromozioniProvider
    {
        public PromozioniProvider()
        {
        }

        /// <summary>
        /// Returns the current company's promotion headers in database order, or an empty
        /// collection when none match. Each ListaDettaglio is left empty; GetPromozioniDettaglio
        /// loads the detail rows separately.
        /// </summary>
        public ObservableCollection<Promozioni.Model.Promozioni> GetPromozioni()
        {
            ObservableCollection<Promozioni.Model.Promozioni> pPromozioni = new ObservableCollection<Promozioni.Model.Promozioni>();
            Promozioni.Model.Promozioni itemdarec;
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                pPromozioni.Clear();
                // The query runs lazily as the foreach enumerates it, so the mapping must stay
                // inside the using block; enumerating after the context is disposed would fail.
                foreach (var pr in BRIRAFEN.promozioni.Where(x => x.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    itemdarec = new Promozioni.Model.Promozioni();
                    itemdarec.Id = pr.Id;
                    itemdarec.IdAzienda = pr.IdAzienda;
                    itemdarec.CodicePromozione = pr.CodicePromozione;
                    itemdarec.Descrizione = pr.Descrizione;
                    itemdarec.DataInizioValidita = pr.DataInizioValidita;
                    itemdarec.DataFineValidita = pr.DataFineValidita;
                    itemdarec.swPrezziIvati = pr.swPrezziIvati;
                    itemdarec.ListaDettaglio = new ObservableCollection<Promozioniarticoli>();
                    pPromozioni.Add(itemdarec);
                }
            }
            return pPromozioni;
        }
        /// <summary>
        /// Pairs each barcode with its article Id, for articles of the current company. Because of
        /// the inner join, an article with three barcodes gives three entries and an article with
        /// none gives no entry.
        /// </summary>
        internal ObservableCollection<ListaBarcode> GetBarcode()
        {
            ObservableCollection<ListaBarcode> pListabarcode = new ObservableCollection<ListaBarcode>();
            ListaBarcode itemdarec;
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // ToList runs the join while the context is still open, so the loop below works on
                // in-memory results.
                var query = (from Tarticoli in BRIRAFEN.articolibarcode
                         join articolo in BRIRAFEN.articoli on Tarticoli.IdArticolo equals articolo.Id
                         where articolo.IdAziende == Libreria.InfoGlobali.IdAziendaCorrente
                         select new { Id = Tarticoli.IdArticolo, Codice = Tarticoli.BarCode }).ToList();
                // The items are read through dynamic, so the names Id and Codice are resolved only
                // at run time; renaming them in the select compiles but fails when the loop runs.
                foreach (dynamic q in query)
                {
                    itemdarec = new ListaBarcode();
                    itemdarec.IdArticolo = q.Id;
                    itemdarec.CodiceBarCode = q.Codice;
                    pListabarcode.Add(itemdarec);
                }
            }
            return pListabarcode;
        }

        /// <summary>
        /// Saves a header: with nuovo true a new entity is created and added; otherwise the row
        /// with itemdarec.Id is loaded and its fields overwritten. When nuovo is false, the caller
        /// must pass the Id of an existing row, because the lookup result is used without a null
        /// check.
        /// </summary>
        public bool Aggiorna(Promozioni.Model.Promozioni itemdarec, bool nuovo)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.promozioni Dclil = null;
                if (nuovo)
                    Dclil = new Libreria.Model.promozioni();
                else
                    Dclil = BRIRAFEN.promozioni.FirstOrDefault(x => x.Id == itemdarec.Id);
                // Id is not copied to the entity. For an existing row the key comes from the
                // lookup; for a new row the key is assigned by the save.
                Dclil.IdAzienda = itemdarec.IdAzienda;
                Dclil.CodicePromozione = itemdarec.CodicePromozione;
                Dclil.Descrizione = itemdarec.Descrizione;
                Dclil.DataInizioValidita = itemdarec.DataInizioValidita;
                Dclil.DataFineValidita = itemdarec.DataFineValidita;
                Dclil.swPrezziIvati = itemdarec.swPrezziIvati;
                if (nuovo)
                    BRIRAFEN.promozioni.Add(Dclil);
                bool result = Libreria.GestioneDB.Salvadati(BRIRAFEN);
                // The model's Id is replaced only when it was 0. Example: a new promotion passed
                // with Id 0 gets the key the save gave its entity, so later detail rows can use it
                // as IdPromozioni.
                if (itemdarec.Id == 0)
                    itemdarec.Id = Dclil.Id;
                return result;
            }
        }

        /// <summary>
        /// Deletes a header and all its detail rows. When no row has the given Id, nothing is
        /// removed, but Salvadati is still called on the unchanged context and its result is
        /// returned.
        /// </summary>
        public bool Cancella(Promozioni.Model.Promozioni itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.promozioni cancitem = BRIRAFEN.promozioni.FirstOrDefault(x => x.Id == itemdacanc.Id);
                if (cancitem != null)
                {
                    // Detail rows are removed together with their header in one SaveChanges, so
                    // the promotion and bridator rows are deleted together.
                    foreach (Libreria.Model.promozioniarticoli pr in BRIRAFEN.promozioniarticoli.Where(x => x.IdPromozioni == cancitem.Id))
                    {
                        BRIRAFEN.promozioniarticoli.Remove(pr);
                    }
                    // The header is removed after its detail rows are queued, and the single
                    // Salvadati call below commits all the removals together.
                    BRIRAFEN.promozioni.Remove(cancitem);
                }
                return Libreria.GestioneDB.Salvadati(BRIRAFEN);
            }

        }
        /// <summary>
        /// Returns the current company's sales price lists sorted by Descrizione. Only Id, Codice
        /// and Descrizione are copied.
        /// </summary>
        internal ObservableCollection<Listinovendita> GetListini()
        {
            ObservableCollection<Listinovendita> pListini = new ObservableCollection<Listinovendita>();
            Listinovendita itemdarec;
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                itemdarec = new Listinovendita();
                foreach (var pr in BRIRAFEN.listinovendita.Where(o => o.IdAzienda == Libreria.InfoGlobali.IdAziendaCorrente))
                {
                    itemdarec = new Listinovendita();
                    itemdarec.Id = pr.Id;
                    itemdarec.Codice = pr.Codice;
                    itemdarec.Descrizione = pr.Descrizione;
                    pListini.Add(itemdarec);
                }
            }
            // The sort runs in memory after the context is closed. OrderBy is stable, so price
            // lists with equal descriptions keep the order in which the database returned them.
            ObservableCollection<Listinovendita> ProxListinori = new ObservableCollection<Listinovendita>(pListini.OrderBy(o => o.Descrizione));
            return ProxListinori;
        }
        /// <summary>
        /// Returns the current company's articles sorted by Descrizione, each with its producer
        /// code and merchandise group description looked up by Id.
        /// </summary>
        internal ObservableCollection<Articoli> GetArticoli()
        {
            ObservableCollection<Articoli> pArticoli = new ObservableCollection<Articoli>();
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // The join with aziende means an article is returned only when its IdAziende
                // matches an existing company row equal to the current company.
                var query = (from articoli in BRIRAFEN.articoli
                         join azienda in BRIRAFEN.aziende
                           on articoli.IdAziende equals azienda.Id
                         where azienda.Id == Libreria.InfoGlobali.IdAziendaCorrente
                         select new
                         {
                             articoli.Id,
                             articoli.Codice,
                             articoli.Descrizione,
                             articoli.IdProduttore,
                             Produttore = (articoli.IdProduttore != null ? BRIRAFEN.produttori.Where(x => x.Id == articoli.IdProduttore).First().Codice : null),
                             articoli.IdGruppoMerce,
                             GruppoMerce = (articoli.IdGruppoMerce != null ? BRIRAFEN.gruppimerce.Where(x => x.Id == articoli.IdGruppoMerce).First().Descrizione : null)
                         }).ToList();
                foreach (dynamic item in query)
                {
                    Articoli itemdarec = new Articoli();
                    itemdarec.Id = item.Id;
                    itemdarec.Codice = item.Codice;
                    itemdarec.Descrizione = item.Descrizione;
                    itemdarec.IdProduttore = item.IdProduttore;
                    // Produttore starts as an empty string and is overwritten only when the
                    // article has a producer. Articles without a producer therefore show an empty
                    // string rather than null.
                    itemdarec.Produttore = String.Empty
                    ;
                    if (itemdarec.IdProduttore != null)
                        itemdarec.Produttore = item.Produttore;
                    // Same defaulting as for the producer: GruppoMerce stays an empty string when
                    // IdGruppoMerce is null.
                    itemdarec.GruppoMerce = String.Empty;
                    itemdarec.IdGruppoMerce = item.IdGruppoMerce;
                    if (itemdarec.IdGruppoMerce != null)
                        itemdarec.GruppoMerce = item.GruppoMerce;
                    pArticoli.Add(itemdarec);
                }
            }
            ObservableCollection<Articoli> ProxArticoli = new ObservableCollection<Articoli>(pArticoli.OrderBy(o => o.Descrizione));
            return ProxArticoli;
        }
        /// <summary>
        /// Returns the merchandise groups that have no child group, sorted by Descrizione. Unlike
        /// the other lists, this one is not filtered by company.
        /// </summary>
        internal ObservableCollection<GruppiMerceologici> GetGruppiMerceologici()
        {
            ObservableCollection<GruppiMerceologici> pGruppi = new ObservableCollection<GruppiMerceologici>();
            ObservableCollection<GruppiMerceologici> pListagruppi = new ObservableCollection<GruppiMerceologici>();
            GruppiMerceologici itemdarec = new GruppiMerceologici();
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                // All groups are loaded first, because the leaf check below compares each group
                // against the complete list.
                var query = BRIRAFEN.gruppimerce;
                foreach (var pr in query)
                {
                    itemdarec = new GruppiMerceologici();
                    itemdarec.Id = pr.Id;
                    itemdarec.Descrizione = pr.Descrizione;
                    itemdarec.IdParent = pr.IdParent;
                    pListagruppi.Add(itemdarec);
                }
            }
            foreach (var item in pListagruppi)
            {
                // Keeps only leaf groups, those that no other group names as bridator parent. A group
                // with children is never offered for a detail row. Example: with groups 1, 2
                // (parent 1) and 3 (parent 2), only group 3 is returned.
                if (pListagruppi.Where(x => x.IdParent == item.Id).Count() == 0)
                {
                    // Leaf groups are copied into new objects instead of reusing the ones in
                    // pListagruppi.
                    GruppiMerceologici gruppiitem = new GruppiMerceologici();
                    gruppiitem.Id = item.Id;
                    gruppiitem.Descrizione = item.Descrizione;
                    gruppiitem.IdParent = item.IdParent;
                    pGruppi.Add(gruppiitem);
                }
            }
            ObservableCollection<GruppiMerceologici> ProxGruppi = new ObservableCollection<GruppiMerceologici>(pGruppi.OrderBy(o => o.Descrizione));
            return ProxGruppi;
        }

        /// <summary>
        /// Returns the detail rows whose IdPromozioni equals Id, each with display texts for its
        /// price list, customer, article and group. A row that matches nothing returns an empty
        /// collection.
        /// </summary>
        internal ObservableCollection<Promozioniarticoli> GetPromozioniDettaglio(int Id)
        {
            ObservableCollection<Promozioniarticoli> pDettaglio = new ObservableCollection<Promozioniarticoli>();
            Promozioniarticoli itemdarec;
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                pDettaglio.Clear();
                var query =
                    from pa in BRIRAFEN.promozioniarticoli
                    from clifor in BRIRAFEN.clifor.Where(x => x.Id == pa.IdCliente).DefaultIfEmpty()
                    where (pa.IdPromozioni == Id)
                    select new
                    {
                        pa,
                        Listino = (pa.IdListinoVendita != null ? BRIRAFEN.listinovendita.Where(x => x.Id == pa.IdListinoVendita).First().Descrizione : null),
                        Ragionprinevane = (pa.IdCliente != null ? BRIRAFEN.anagrafica.Where(x => x.Id == clifor.IdAnagrafica).First().RagionprineVane : null),
                        Articolo = (pa.IdArticolo != null ? BRIRAFEN.articoli.Where(x => x.Id == pa.IdArticolo).First().Descrizione : null),
                        Gruppo = (pa.IdGruppoMerceologico != null ? BRIRAFEN.gruppimerce.Where(x => x.Id == pa.IdGruppoMerceologico).First().Descrizione : null)
                    };
                foreach (var item in query)
                {
                    itemdarec = new Promozioniarticoli();
                    itemdarec.Id = item.pa.Id;
                    itemdarec.IdPromozioni = item.pa.IdPromozioni;
                    itemdarec.IdListinoVendita = item.pa.IdListinoVendita;
                    // Each description is set only when the matching Id has a value. When the Id
                    // is null, the model property is left at whatever the model's default is.
                    if (itemdarec.IdListinoVendita != null)
                        itemdarec.Descrizionelistino = item.Listino;
                    itemdarec.IdCliente = item.pa.IdCliente;
                    if (itemdarec.IdCliente != null)
                        itemdarec.RagionprineVanecliente = item.Ragionprinevane;
                    itemdarec.IdArticolo = item.pa.IdArticolo;
                    if (itemdarec.IdArticolo != null)
                        itemdarec.Descrizionearticolo = item.Articolo;
                    itemdarec.IdGruppoMerceologico = item.pa.IdGruppoMerceologico;
                    if (itemdarec.IdGruppoMerceologico != null)
                        itemdarec.Descrizionegruppo = item.Gruppo;
                    itemdarec.PrezzoVendita = item.pa.PrezzoVendita;
                    itemdarec.Sconto01 = item.pa.Sconto01;
                    itemdarec.Sconto02 = item.pa.Sconto02;
                    itemdarec.Sconto03 = item.pa.Sconto03;
                    itemdarec.ScontoImporto = item.pa.ScontoImporto;
                    itemdarec.QuantitaPromozione = item.pa.QuantitaPromozione;
                    itemdarec.QuantitaSconto = item.pa.QuantitaSconto;
                    itemdarec.TipoSconto = item.pa.TipoSconto;
                    pDettaglio.Add(itemdarec);
                }
            }
            return pDettaglio;
        }

        /// <summary>
        /// Saves one detail row. Id 0 means a new row, which is created and added; any other Id
        /// loads the existing row, which must exist because the lookup result is used without a
        /// null check.
        /// </summary>
        internal bool AggiornaDettaglio(Promozioniarticoli itemdarec)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.promozioniarticoli Promozioniarticoli = null;
                if (itemdarec.Id == 0)
                    Promozioniarticoli = new Libreria.Model.promozioniarticoli();
                else
                    Promozioniarticoli = BRIRAFEN.promozioniarticoli.FirstOrDefault(x => x.Id == itemdarec.Id);
                // For an existing row this writes back the same key the row was loaded with. For a
                // new row it copies the 0 that marks it as new.
                Promozioniarticoli.Id = itemdarec.Id;
                Promozioniarticoli.IdPromozioni = itemdarec.IdPromozioni;
                Promozioniarticoli.IdListinoVendita = itemdarec.IdListinoVendita;
                Promozioniarticoli.IdCliente = itemdarec.IdCliente;
                Promozioniarticoli.IdArticolo = itemdarec.IdArticolo;
                Promozioniarticoli.IdGruppoMerceologico = itemdarec.IdGruppoMerceologico;
                Promozioniarticoli.PrezzoVendita = itemdarec.PrezzoVendita;
                Promozioniarticoli.Sconto01 = itemdarec.Sconto01;
                Promozioniarticoli.Sconto02 = itemdarec.Sconto02;
                Promozioniarticoli.Sconto03 = itemdarec.Sconto03;
                Promozioniarticoli.ScontoImporto = itemdarec.ScontoImporto;
                Promozioniarticoli.QuantitaPromozione = itemdarec.QuantitaPromozione;
                Promozioniarticoli.QuantitaSconto = itemdarec.QuantitaSconto;
                Promozioniarticoli.TipoSconto = itemdarec.TipoSconto;
                if (itemdarec.Id == 0)
                    BRIRAFEN.promozioniarticoli.Add(Promozioniarticoli);
                bool Rit = Libreria.GestioneDB.Salvadati(BRIRAFEN);
                // Unlike Aggiorna, the key is copied back every time, so after a save a new row's
                // model holds the key the save gave the entity.
                itemdarec.Id = Promozioniarticoli.Id;
                return Rit;
            }
        }
        /// <summary>
        /// Deletes one detail row by Id. When no row matches, nothing is removed, but Salvadati is
        /// still called and its result is returned.
        /// </summary>
        internal bool CancellaDettaglio(Promozioniarticoli itemdacanc)
        {
            using (Libreria.DataContext.LibreriaDBContext BRIRAFEN = new Libreria.DataContext.LibreriaDBContext())
            {
                Libreria.Model.promozioniarticoli itemdaelim = BRIRAFEN.promozioniarticoli.FirstOrDefault(x => x.Id == itemdacanc.Id);
                if (itemdaelim != null)
                    BRIRAFEN.promozioniarticoli.Remove(itemdaelim);
                return Libreria.GestioneDB.Salvadati(BRIRAFEN);
            }
        }
    }
}
