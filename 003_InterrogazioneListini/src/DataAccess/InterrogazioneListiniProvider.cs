/*
 * Reads articles, sales price lists, customers and a company logo through LibreriaDBContext and
 * turns the rows into model objects and ObservableCollections. The article and price-list queries
 * filter on InfoGlobali.IdAziendaCorrente, so that global must hold the wanted company before they
 * are called; the customer, single-article and logo queries ignore it. GetListaArticoli expands
 * each article into one row per barcode and then sorts in memory. GetArticolo copies the first
 * matching row onto an Articoli through GestioneDB.CopiaProprieta.
 */
using System;
using System.Linq;
using Libreria;
using InterrogazioneListini.Model;
using System.Collections.ObjectModel;
using Libreria.DataContext;

namespace InterrogazioneListini.DataAccess
{
    /// <summary>
    /// Each method opens and disposes bridator own LibreriaDBContext, so the results are detached from
    /// any context.
    /// </summary>
    public class InterrogazioneListiniProvider
    {
        /// <summary>
        /// Being public static, the value is shared by every instance and can be read without
        /// constructing a provider.
        /// </summary>
        public static string NomeDLL = "InterrogazioneListini";

        /// <summary>
        /// CaricaDati has an empty body, so construction does no database work; each query runs
        /// only when its own method is called.
        /// </summary>
        public InterrogazioneListiniProvider()
        {
            CaricaDati();
        }

        private void CaricaDati()
        {

        }
       
        /// <summary>
        /// Builds the article list for the current company with one row per barcode. For example,
        /// an article with barcodes X and Y gives two rows that share Id and Codice and have
        /// CodiceBarre X and Y, so Id is not unique in the result. ordinamento picks the sort key:
        /// "C", "D" or "B".
        /// </summary>
        internal ObservableCollection<ListaArticoli> GetListaArticoli(string ordinamento)
        {
            ObservableCollection<ListaArticoli> ListaArticoli = new ObservableCollection<ListaArticoli>();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The explicit null test keeps articles with no htlTipoServizio, which a bare
                // inequality against "A" can drop under database null semantics. ToList loads the
                // rows and their barcode collections before the context is disposed at the end of
                // the using block.
                var info = (from Tarticoli in db.articoli
                            where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente
                            && (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                            select new
                            {
                                Id = Tarticoli.Id,
                                Codice = Tarticoli.Codice,
                                Descrizione = Tarticoli.Descrizione,
                                IdProduttore = Tarticoli.IdProduttore,
                                Produttore = Tarticoli.produttori.Codice,
                                TipoArticolo = Tarticoli.TipoArticolo,
                                htlTipoServizio = Tarticoli.htlTipoServizio,
                                IdGruppoMerce = Tarticoli.IdGruppoMerce,
                                IdUnitaMisura = Tarticoli.IdUnitaMisura,
                                CodiceIva = Tarticoli.CodiceIva,
                                IdCategoriaScontoAcquisti = Tarticoli.IdCategoriaScontoAcquisti,
                                IdCategoriaScontoVendita = Tarticoli.IdCategoriaScontoVendita,
                                DataFineUtilizzo = Tarticoli.DataFineUtilizzo,
                                IdFornitoreAbituale = Tarticoli.IdFornitoreAbituale,
                                AreaGeografica = Tarticoli.AreaGeografica,
                                AnnoProduzione = Tarticoli.AnnoProduzione,
                                Barcode = Tarticoli.articolibarcode.Select(Tbarcode => Tbarcode)
                            }).ToList();
                // Each projected row is copied onto a fresh ListaArticoli, which then serves as
                // the template for the barcode cases below.
                foreach (var item in info)
                {
                    ListaArticoli t;
                    t = new ListaArticoli();
                    t.Id = item.Id;
                    t.Codice = item.Codice;
                    t.Descrizione = item.Descrizione;
                    t.IdProduttore = item.IdProduttore;
                    t.Produttore = item.Produttore;
                    t.IdUnitaMisura = item.IdUnitaMisura;
                    t.CodiceIva = item.CodiceIva;
                    t.DataFineUtilizzo = item.DataFineUtilizzo;
                    t.TipoArticolo = item.TipoArticolo;
                    t.htlTipoServizio = item.htlTipoServizio;
                    t.IdGruppoMerce = item.IdGruppoMerce;
                    t.IdCategoriaScontoAcquisti = item.IdCategoriaScontoAcquisti;
                    t.IdCategoriaScontoVendita = item.IdCategoriaScontoVendita;
                    t.DataFineUtilizzo = item.DataFineUtilizzo;
                    t.IdFornitoreAbituale = item.IdFornitoreAbituale;
                    t.AreaGeografica = item.AreaGeografica;
                    t.AnnoProduzione = item.AnnoProduzione;

                    // The barcode count picks the shape of the output. Zero adds the template with
                    // CodiceBarre left unset, one adds the template carrying that barcode, and
                    // more than one adds copies only.
                    switch (item.Barcode.Count())
                    {
                        case 0:
                            ListaArticoli.Add(t);
                            break;
                        case 1:
                            // There is exactly one barcode in this branch, so First cannot throw
                            // here.
                            t.CodiceBarre = item.Barcode.First().BarCode;
                            ListaArticoli.Add(t);
                            break;
                        // Here the template t itself is never added. Only its copies go into the
                        // list, one for each barcode.
                        default:
                            foreach (var itemBarcode in item.Barcode)
                            {
                                ListaArticoli tt;
                                tt = new ListaArticoli();
                                // Each barcode row gets bridator own copy of the common fields, so the
                                // rows stay separate objects and editing one never changes
                                // another.
                                GestioneDB.CopiaProprieta(t, tt);
                                tt.CodiceBarre = itemBarcode.BarCode;
                                ListaArticoli.Add(tt);
                            }
                            break;
                    }
                }
            }

           
            // Sorting happens in memory after the barcode expansion, so ordering by barcode places
            // each barcode row on bridator own; an unknown or null code keeps the order the rows were
            // added in.
            switch (ordinamento)
            {
                case "C":   // Codice
                    // OrderBy is stable, so the barcode rows of one article keep their database
                    // order among equal Codice values. The string comparer places null keys first.
                    ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.Codice));
                    break;
                case "D":   // Descrizione
                    // Articles that share a description keep the relative order in which the loop
                    // added them.
                    ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.Descrizione));
                    break;
                case "B":   // Barcode
                    // Rows without a barcode have a null CodiceBarre and therefore sort ahead of
                    // every row that has one.
                    ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.CodiceBarre));
                    break;
            }

            ObservableCollection<ListaArticoli> t1 = ListaArticoli;
            return t1;
        }

        /// <summary>
        /// Looks the article up by Id alone, with no company filter. When no row matches, the loop
        /// never runs and the caller gets a new Articoli with default values rather than null.
        /// </summary>
        internal Articoli GetArticolo(int id)
        {
            Articoli _info = new Articoli();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {

                var info = (from Tarticoli in db.articoli
                            where Tarticoli.Id == id
                            select new
                            {
                                Id = Tarticoli.Id,
                                Codice = Tarticoli.Codice,
                                IdProduttore = Tarticoli.IdProduttore,
                                Descrizione = Tarticoli.Descrizione,
                                CodiceCatalogo = Tarticoli.CodiceCatalogo,
                                Produttore = Tarticoli.produttori.Codice,
                                tcIdColore = Tarticoli.tcIdColore,
                                PrezzoAcquisto = Tarticoli.PrezzoAcquisto,
                                PrezzoVendita = Tarticoli.PrezzoVendita,
                                IdGruppoMerce = Tarticoli.IdGruppoMerce,
                                IdCategoriaScontoVendita = Tarticoli.IdCategoriaScontoVendita,
                                IdCategoriaScontoAcquisti = Tarticoli.IdCategoriaScontoAcquisti,
                                IdFornitoreAbituale = Tarticoli.IdFornitoreAbituale,
                                CodiceIva = Tarticoli.CodiceIva,
                                swPrezziIvati = Tarticoli.swPrezziIvati,
                                AreaGeografica = Tarticoli.AreaGeografica,
                                AnnoProduzione = Tarticoli.AnnoProduzione,
                                DataFineUtilizzo = Tarticoli.DataFineUtilizzo,
                                TipoArticolo = Tarticoli.TipoArticolo,
                                htlTipoServizio = Tarticoli.htlTipoServizio,
                                CoefficienteCarico = Tarticoli.CoefficienteCarico,
                                Immagine = Tarticoli.Immagine
                            }).ToList();
                foreach (var item in info)
                {
                    // The break stops after the first row, so only one row's values are ever
                    // copied onto _info, even if more rows match.
                    GestioneDB.CopiaProprieta(item, _info);
                    break;
                }
            }
            Articoli t =   _info;
            return t ;
        }

        /// <summary>
        /// Returns Id, Codice and Descrizione of the current company's sales price lists, in the
        /// order the database yields them, because no ordering is applied.
        /// </summary>
        internal ObservableCollection<Listinovendita> GetListiniVendita()
        {
            ObservableCollection<Listinovendita> t = new ObservableCollection<Listinovendita>();
            t.Clear();

            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // The query is enumerated inside the using block; consuming it after the context
                // is disposed would fail.
                foreach (Libreria.Model.listinovendita item in db.listinovendita.Where(x => x.IdAzienda == InfoGlobali.IdAziendaCorrente))
                {
                    Listinovendita temp = new Listinovendita();
                    temp.Id = item.Id;
                    temp.Codice = item.Codice;
                    temp.Descrizione = item.Descrizione;
                    t.Add(temp);
                }
            }
            ObservableCollection<Listinovendita> t1 = t;
            return t1;
        }

        /// <summary>
        /// Reads every customer row without a company filter and returns them ordered by
        /// RagionprineVane.
        /// </summary>
        public ObservableCollection<Clienti> GetClienti()
        {
            ObservableCollection<Clienti> t = new ObservableCollection<Clienti>();
            t.Clear();
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // This projection is not materialized here. It runs when the loop below enumerates
                // it, which must stay inside the using block. The anagrafica fields come through
                // the navigation property.
                var info = (from Tclifor in db.clifor                            
                            select new
                            {
                                Id = Tclifor.Id,
                                IdAnagrafica = Tclifor.IdAnagrafica,
                                RagionprineVane = Tclifor.anagrafica.RagionprineVane,
                                Codice = Tclifor.Codice,
                                CodiceFiscale = Tclifor.anagrafica.CodiceFiscale,
                                PartitaIva = Tclifor.anagrafica.PartitaIva,
                                DescrizioneInterna = Tclifor.anagrafica.DescrizioneInterna,
                                RicercaBreve = Tclifor.anagrafica.RicercaBreve,
                                IdListinoVendita = Tclifor.IdListinoVendita
                            }
                            );

                // Each customer row is copied onto a Clienti, filling DescrizioneInterna from
                // RagionprineVane when needed.
                foreach (var item in info)
                {
                    Clienti temp = new Clienti();
                    temp.Id = item.Id;
                    temp.IdAnagrafica = item.IdAnagrafica;
                    temp.Codice = item.Codice;
                    temp.RagionprineVane = item.RagionprineVane;
                    temp.CodiceFiscale = item.CodiceFiscale;
                    temp.PartitaIva = item.PartitaIva;
                    // An empty or null internal description falls back to RagionprineVane, so the
                    // list always shows a name when one is present.
                    if (string.IsNullOrEmpty(item.DescrizioneInterna))
                        temp.DescrizioneInterna = item.RagionprineVane;
                    else
                        temp.DescrizioneInterna = item.DescrizioneInterna;
                    temp.RicercaBreve = item.RicercaBreve;
                    temp.IdListinoVendita = item.IdListinoVendita;
                    t.Add(temp);
                }
            }

            // The sort runs in memory on RagionprineVane, not on the filled-in DescrizioneInterna,
            // so the fallback does not change the order. Customers with a null RagionprineVane
            // come first.
            ObservableCollection<Clienti> clienti = new ObservableCollection<Clienti>(
                from x in t
                orderby x.RagionprineVane
                select x
                );
            return clienti;
        }
        
        /// <summary>
        /// Takes the company id explicitly instead of reading InfoGlobali.IdAziendaCorrente.
        /// </summary>
        internal string GetLogoAzienda(int id )
        {
            string fileLogo = string.Empty;
            using (LibreriaDBContext db = new LibreriaDBContext())
            {
                // First throws InvalidOperationException when no company has this id. When it
                // finds one, LogoVendite replaces the empty default and may itself be null.
                fileLogo = db.aziende.First(x => x.Id == id).LogoVendite;
            }
            string t =   fileLogo ;
            return t;
        }
    }
}
