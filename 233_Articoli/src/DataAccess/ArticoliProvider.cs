/*
 * Loads items for a WPF item-management screen through LibreriaDBContext. GetListaArticoli builds
 * a flat, display-ready list for the current company, adding colours and visibility flags for the
 * grid. GetArticoloSelezionato assembles one item with all its child collections for editing. Each
 * method opens its own context and releases it before returning, so the objects handed back are
 * detached copies. The only state the two methods share is ListaColori, which
 * GetArticoloSelezionato reads when it resolves an item's colour.
 */
using Articoli.Model;
using Microsoft.EntityFrameworkCore;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using Controlli;
using Libreria;
using Libreria.DataContext;
using Libreria.GestioneTabelle;
using Libreria.Model;
using System.Security.Principal;
using GestioneAnagrafica.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Media;
using LibreriaModelStampe;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// Colour entries matched by Descrizione against the item's Colore text when one item is
        /// read.
        /// </summary>
        ObservableCollection<Tabelle> ListaColori = new ObservableCollection<Tabelle>();
        public ArticoliProvider()
        {
        }

        /// <summary>
        /// Returns the items of InfoGlobali.IdAziendaCorrente, excluding those whose
        /// htlTipoServizio is "A"; ordinamento "C" sorts by Codice, "D" by Descrizione, and any
        /// other value keeps the query's order.
        /// </summary>
        internal ObservableCollection<ListaArticoli> GetListaArticoli(string ordinamento)
        {
            ObservableCollection<ListaArticoli> ListaArticoli = new ObservableCollection<ListaArticoli>();
            LibreriaDBContext DNROC = new LibreriaDBContext();
            try
            {
                #region Articoli
                // The join with unitamisure is an inner join, so an item whose IdUnitaMisura has
                // no matching unit does not appear in the list. The producer code comes from a
                // subquery that runs only when IdProduttore is set; otherwise it is null.
                var ArticoliQuery = from Tarticoli in DNROC.articoli
                                    join um in DNROC.unitamisure on Tarticoli.IdUnitaMisura equals um.Id
                                    where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente && (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                                    select new
                                    {
                                        Tarticoli.Id,
                                        Tarticoli.Codice,
                                        Tarticoli.IdProduttore,
                                        Tarticoli.Descrizione,
                                        Produttore = Tarticoli.IdProduttore == null ? null : DNROC.produttori.First(x => x.Id == Tarticoli.IdProduttore).Codice,
                                        Tarticoli.IdGruppoMerce,
                                        Tarticoli.CodiceIva,
                                        Tarticoli.TipoArticolo,
                                        Tarticoli.htlTipoServizio,
                                        UnitaMisura = um.Codice,
                                        Tarticoli.DataFineUtilizzo,
                                        Tarticoli.swMaterialeInvenduto,
                                        Tarticoli.Immagine
                                    };

                #region Articoli
                // Reading the query into memory here lets the context be disposed in the finally
                // block before any sorting is done.
                var querData = ArticoliQuery.ToList();

                foreach (var d in querData)
                {
                    ListaArticoli TArticoli = new ListaArticoli();
                    TArticoli.Id = d.Id;
                    TArticoli.Codice = d.Codice;
                    TArticoli.IdProduttore = d.IdProduttore;
                    TArticoli.Descrizione = d.Descrizione;
                    TArticoli.Produttore = d.Produttore;
                    TArticoli.IdGruppoMerce = d.IdGruppoMerce;
                    TArticoli.CodiceIva = d.CodiceIva;
                    TArticoli.TipoArticolo = d.TipoArticolo;
                    TArticoli.htlTipoServizio = d.htlTipoServizio;
                    TArticoli.UnitaMisura = d.UnitaMisura;
                    TArticoli.DataFineUtilizzo = d.DataFineUtilizzo;
                    TArticoli.Immagine = d.Immagine;
                    TArticoli.swMaterialeInvenduto = d.swMaterialeInvenduto;
                    // End-of-use items get a red background: the brush starts as black and
                    // switches to red whenever IsNullOrZero reports a DataFineUtilizzo value.
                    TArticoli.ColoreFineUtilizzoBack = Brushes.Black;
                    if (!TArticoli.DataFineUtilizzo.IsNullOrZero())
                        TArticoli.ColoreFineUtilizzoBack = Brushes.Red;
                    // The image indicator stays hidden (still taking space in the layout) unless
                    // the item has a non-empty Immagine.
                    TArticoli.swVisibileImmagine = Visibility.Hidden;
                    if (!String.IsNullOrEmpty(TArticoli.Immagine))
                        TArticoli.swVisibileImmagine = Visibility.Visible;

                    ListaArticoli.Add(TArticoli);
                }
                #endregion Articoli
                #endregion Articoli
            }
            finally
            {
                // An exception from the query still disposes the context here and then reaches the
                // caller, so the method never returns a half-filled list.
                if (DNROC != null) DNROC.Dispose();
            }

            // Sorting happens only below 100,000 rows: a list of 99,999 items is ordered, while
            // one of 100,000 is returned in query order whatever ordinamento says.
            if (ListaArticoli.Count() < 100000)
            {
                switch (ordinamento)
                {
                    case "C":
                        // OrderBy produces a new sequence, so a new collection is built from it
                        // rather than reordering the existing one.
                        ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.Codice));
                        break;
                    case "D":
                        ListaArticoli = new ObservableCollection<ListaArticoli>(ListaArticoli.OrderBy(c => c.Descrizione));
                        break;
                }
            }

            return ListaArticoli;

        }

        /// <summary>
        /// Reads one item for editing: its row, with the producer's code, the nomenclature's id and
        /// the colour's entry, and its barcodes, bill of materials, substitutes, discount
        /// categories, sizes, customer and supplier codes and alternative units.
        /// </summary>
        internal Articoli.Model.Articoli GetArticoloSelezionato(int idarticolo)
        {
            Articoli.Model.Articoli articolo = new Articoli.Model.Articoli();
            using (LibreriaDBContext DNROC = new LibreriaDBContext())
            {
                // First throws if no item has this id, so the caller must pass an existing id.
                var Tarticoli = DNROC.articoli.First(x => x.Id == idarticolo);
                GestioneDB.CopiaProprieta(Tarticoli, articolo);
                if (Tarticoli.IdProduttore != null)
                    articolo.Produttore = DNROC.produttori.First(x => x.Id == Tarticoli.IdProduttore).Codice;
                if (!string.IsNullOrEmpty(Tarticoli.Colore))
                    articolo.Colore = ListaColori.FirstOrDefault(x => x.Descrizione == Tarticoli.Colore) ?? new Tabelle() { Descrizione = Tarticoli.Colore };

                articolo.ListaBarcode = new ObservableCollection<Articolibarcode>();
                foreach (var riga in DNROC.articolibarcode.Where(x => x.IdArticolo == idarticolo))
                    articolo.ListaBarcode.Add(GestioneDB.CopiaProprieta(riga, new Articolibarcode()));

                articolo.ListaDistintaBase = new ObservableCollection<LibreriaMagazzino.Model.DistintaBase>();
                // Projecting the child item and unit together with each row loads them with the
                // bill-of-materials query; ToList reads every row before the loop runs its
                // producer lookups.
                foreach (var riga in DNROC.articolidistintabase.Where(x => x.IdArticolo == idarticolo).Select(x => new { x, figlio = x.articoli_IdArticoloFiglio, um = x.unitamisure }).ToList())
                {
                    var distinta = GestioneDB.CopiaProprieta(riga.x, new LibreriaMagazzino.Model.DistintaBase());
                    distinta.CodiceArticoloFiglio = riga.figlio.Codice;
                    distinta.DescrizioneArticoloFiglio = riga.figlio.Descrizione;
                    if (riga.figlio.IdProduttore != null)
                        distinta.ProduttoreArticoloFiglio = DNROC.produttori.First(x => x.Id == riga.figlio.IdProduttore).Codice;
                    // A component row with no unit leaves UnitaMisura null.
                    distinta.UnitaMisura = riga.um?.Codice;
                    articolo.ListaDistintaBase.Add(distinta);
                }

                articolo.ListaSostitutivi = new ObservableCollection<Articolisostitutivi>();
                // Inner join on articoli: a substitute whose IdSostitutivo has no item row is left
                // out.
                foreach (var riga in DNROC.articolisostitutivi.Where(x => x.IdArticolo == idarticolo).Join(DNROC.articoli, s => s.IdSostitutivo, a => a.Id, (s, a) => new { s, a.Codice, a.Descrizione }).ToList())
                {
                    var sostitutivo = GestioneDB.CopiaProprieta(riga.s, new Articolisostitutivi());
                    sostitutivo.ArticoloSostitutivo = riga.Codice;
                    sostitutivo.DescrizioneSostitutivo = riga.Descrizione;
                    articolo.ListaSostitutivi.Add(sostitutivo);
                }

                articolo.ListaCategorieScontiArticoli = new ObservableCollection<Articolicategoriasconti>();
                foreach (var riga in DNROC.articolicategoriasconti.Where(x => x.IdArticolo == idarticolo))
                    articolo.ListaCategorieScontiArticoli.Add(GestioneDB.CopiaProprieta(riga, new Articolicategoriasconti()));

                articolo.ListaTaglie = new ObservableCollection<Articolitaglie>();
                foreach (var riga in DNROC.articolitaglie.Where(x => x.IdArticolo == idarticolo).ToList())
                {
                    var taglia = GestioneDB.CopiaProprieta(riga, new Articolitaglie());
                    // One lookup per size row; if no size group has this id, Codice and
                    // Descrizione stay null.
                    var tabella = DNROC.tagliecoloritb.FirstOrDefault(x => x.Id == riga.IdRaggruppamentoTaglie);
                    taglia.Codice = tabella?.Codice;
                    taglia.Descrizione = tabella?.Descrizione;
                    articolo.ListaTaglie.Add(taglia);
                }

                articolo.ListaClifor = new ObservableCollection<Articoliclifor>();
                // The customer or supplier name is looked up per row; FirstOrDefault gives a null
                // name when no clifor has IdCliente.
                foreach (var riga in DNROC.articoliclifor.Where(x => x.IdArticolo == idarticolo).Select(x => new { x, nome = DNROC.clifor.Where(c => c.Id == x.IdCliente).Select(c => c.anagrafica.RagionprineVane).FirstOrDefault() }).ToList())
                {
                    var clifor = GestioneDB.CopiaProprieta(riga.x, new Articoliclifor());
                    clifor.RagionprineVane = riga.nome;
                    articolo.ListaClifor.Add(clifor);
                }

                articolo.ListaUm = new ObservableCollection<Articoliunitamisure>();
                // Inner join: an alternative unit whose IdUnitaMisure has no unitamisure row is
                // omitted.
                foreach (var riga in DNROC.articoliunitamisure.Where(x => x.IdArticolo == idarticolo).Join(DNROC.unitamisure, u => u.IdUnitaMisure, m => m.Id, (u, m) => new { u, m.Codice }).ToList())
                {
                    var um = GestioneDB.CopiaProprieta(riga.u, new Articoliunitamisure());
                    um.UnitaMisura = riga.Codice;
                    articolo.ListaUm.Add(um);
                }
            }
            // The nomenclature id is read from a separate context only after the first one has
            // closed, and only when the item carries a nomenclature code.
            if (!string.IsNullOrEmpty(articolo.IntraNomenclatura))
            {
                using (var dbcontext = new LibreriaFilesContext())
                    articolo.IdNomenclatura = dbcontext.nomenclaturaintra.Where(x => x.CodiceNomenclatura == articolo.IntraNomenclatura).Select(x => (int?)x.Id).FirstOrDefault();
            }
            return articolo;
        }
    }
}
