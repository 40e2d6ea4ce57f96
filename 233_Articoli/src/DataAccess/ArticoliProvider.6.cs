/*
 * Builds the printable article list for the current company, leaving out articles whose
 * htlTipoServizio is "A". One LINQ query joins articles to their unit of measure and, for each
 * article, pulls the producer and discount-category codes plus its barcode and bill-of-materials
 * rows. The rows are then copied into ArticoliStampa objects. Each object gets a single barcode
 * and its own DistintaBase list, and swDistintaBase is set from whether that list has entries. The
 * database context is opened and disposed inside the method.
 */
using System.Collections.ObjectModel;
using System.Data;
using System.Linq;
using System.Windows;
using Microsoft.EntityFrameworkCore;
using Libreria;
using Libreria.DataContext;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;

using ef_model = Libreria.Model;
using Articoli.Model;
using LibreriaStampe;
using System;
using DistintaBase = LibreriaMagazzino.Model.DistintaBase;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// Builds a new collection on each call, which stays empty when no article matches the
        /// filter.
        /// </summary>
        internal ObservableCollection<ArticoliStampa> GetArticoliStampa()
        {
            ObservableCollection<ArticoliStampa> RetVal = new();

            using (var DNROC = new Libreria.DataContext.LibreriaDBContext())
            {
                // The join is an inner join, so an article whose IdUnitaMisura has no matching
                // unit row is dropped. Null htlTipoServizio is allowed explicitly because a SQL
                // comparison against null is never true, so != "A" alone would also exclude those
                // articles.
                var Articoli = from Tarticoli in DNROC.articoli
                               join um in DNROC.unitamisure on Tarticoli.IdUnitaMisura equals um.Id
                               where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente && (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                               select new
                               {
                                   Id = Tarticoli.Id,
                                   Codice = Tarticoli.Codice,
                                   IdProduttore = Tarticoli.IdProduttore,
                                   Produttore = Tarticoli.IdProduttore == null ? null :  DNROC.produttori.Where(x => x.Id == (int)Tarticoli.IdProduttore).First().Codice,
                                   Descrizione = Tarticoli.Descrizione,
                                   IdUnitaMisura = Tarticoli.IdUnitaMisura,
                                   UnitaMisura = um.Codice,
                                   PrezzoVendita = Tarticoli.PrezzoVendita,
                                   IdCategoriaScontoVendita = Tarticoli.IdCategoriaScontoVendita,
                                   CategoriaScontoVendita = Tarticoli.IdCategoriaScontoVendita == null ? null : DNROC.categoriasconto.Where(x => x.Id == Tarticoli.IdCategoriaScontoVendita).First().Codice,
                                   DescrizioneAggiuntiva = Tarticoli.DescrizioneAggiuntiva,
                                   PrezzoAcquisto = Tarticoli.PrezzoAcquisto,
                                   IdCategoriaScontoAcquisti = Tarticoli.IdCategoriaScontoAcquisti,
                                   CategoriaScontoAcquisti = Tarticoli.IdCategoriaScontoAcquisti == null ? null : DNROC.categoriasconto.Where(x => x.Id == Tarticoli.IdCategoriaScontoAcquisti).First().Codice,
                                   IdGruppoMerce = Tarticoli.IdGruppoMerce,
                                   CodiceIva = Tarticoli.CodiceIva,
                                   DataFineUtilizzo = Tarticoli.DataFineUtilizzo,
                                   TipoArticolo = Tarticoli.TipoArticolo,
                                   htlTipoServizio = Tarticoli.htlTipoServizio,
                                   AreaGeografica = Tarticoli.AreaGeografica,
                                   AnnoProduzione = Tarticoli.AnnoProduzione,
                                   IdFornitoreAbituale = Tarticoli.IdFornitoreAbituale,
                                   swMaterialeInvenduto = Tarticoli.swMaterialeInvenduto,
                                   swLotti = Tarticoli.swLotti,
                                   codebar = DNROC.articolibarcode.Where(Tcb => Tcb.IdArticolo == Tarticoli.Id).ToList(),
                                   distinte = DNROC.articolidistintabase.Where(Tdb => Tdb.IdArticolo == Tarticoli.Id).ToList(),
                               };

                // ToList runs the query while the context is still open. The barcode and distinta
                // lists in each row are loaded as part of this projection.
                var LA = Articoli.ToList();
                foreach (var a in LA)
                {
                    ArticoliStampa art = new();
                    // Fields of the anonymous row are copied by GestioneDB.CopiaProprieta before
                    // the fields below are set by hand.
                    GestioneDB.CopiaProprieta(a, art);

                    art.swDistintaBase = false;

                    //distinta base 
                    art.ListaDistinte= new ObservableCollection<DistintaBase>();
                    // A barcode row is taken only while art.Barcode is still empty, so the first
                    // row with a non-empty BarCode wins. For example, rows "", "123" and "456"
                    // give Barcode "123" together with that row's Id and TipoBarCode.
                    foreach (var dba in a.codebar)
                    {
                        if(string.IsNullOrEmpty(art.Barcode) && !string.IsNullOrEmpty(dba.BarCode))
                        {
                            art.IdBarcode = dba.Id;
                            art.TipoBarCode = dba.TipoBarCode;
                            art.Barcode = dba.BarCode;
                        }
                    }
                    // Each bill-of-materials row is copied into a new DistintaBase and added to
                    // the article's list.
                    foreach (var dba in a.distinte)
                    {
                        DistintaBase d = new();
                        GestioneDB.CopiaProprieta(dba, d);
                        art.ListaDistinte.Add(d);
                    }

                    // swDistintaBase was set to false above and turns true only when at least one
                    // distinta row exists.
                    if (art.ListaDistinte.Count() != 0) art.swDistintaBase = true;

                    RetVal.Add(art);
                }
            }
            // The context has already been disposed here, so the returned objects hold only copied
            // values.
            return RetVal;
        }
    }
}
