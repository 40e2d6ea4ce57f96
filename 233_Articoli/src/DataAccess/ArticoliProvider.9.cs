/*
 * Builds the list of barcode rows to print for the articles of the company in
 * InfoGlobali.IdAziendaCorrente. Articles are read with their unit of measure, their producer code
 * and their barcodes, then flattened into one ArticoliStampaBarCode per non-empty barcode. The
 * database context lives only inside the method, so every row is materialized before the context
 * is disposed.
 */
using System.Linq;
using Libreria;
using Libreria.DataContext;
using Libreria.Model;
using Articoli.Model;
using System.Collections.ObjectModel;

namespace Articoli.DataAccess
{
    public partial class ArticoliProvider
    {
        /// <summary>
        /// Each returned item is a single article/barcode pair, so the same article Id can appear
        /// several times.
        /// </summary>
        internal ObservableCollection<ArticoliStampaBarCode> GetArticoliStampaBarCode()
        {
            ObservableCollection<ArticoliStampaBarCode> _Articoli = new ObservableCollection<ArticoliStampaBarCode>();

            using (LibreriaDBContext BRIRAFEN = new LibreriaDBContext())
            {
                // The inner join drops articles with no matching unit of measure. The explicit
                // null test keeps articles with no htlTipoServizio while excluding those of type
                // "A".
                var query = (from Tarticoli in BRIRAFEN.articoli
                                             join um in BRIRAFEN.unitamisure on Tarticoli.IdUnitaMisura equals um.Id
                                             where Tarticoli.IdAziende == InfoGlobali.IdAziendaCorrente && (Tarticoli.htlTipoServizio == null || Tarticoli.htlTipoServizio != "A")
                                             select new
                                             {
                                                 Id = Tarticoli.Id,
                                                 Codice = Tarticoli.Codice,
                                                 IdProduttore = Tarticoli.IdProduttore,
                                                 Produttore = (Tarticoli.IdProduttore != null) ? BRIRAFEN.produttori.First(x => (int?)x.Id == (int?)Tarticoli.IdProduttore).Codice : null,
                                                 Descrizione = Tarticoli.Descrizione,
                                                 IdUnitaMisura = Tarticoli.IdUnitaMisura,
                                                 UnitaMisura = um.Codice,
                                                 PrezzoVendita = Tarticoli.PrezzoVendita,
                                                 IdCategoriaScontoVendita = Tarticoli.IdCategoriaScontoVendita,
                                                 PrezzoAcquisto = Tarticoli.PrezzoAcquisto,
                                                 IdCategoriaScontoAcquisti = Tarticoli.IdCategoriaScontoAcquisti,
                                                 IdGruppoMerce = Tarticoli.IdGruppoMerce,
                                                 TipoArticolo = Tarticoli.TipoArticolo,
                                                 htlTipoServizio = Tarticoli.htlTipoServizio,
                                                 AreaGeografica = Tarticoli.AreaGeografica,
                                                 AnnoProduzione = Tarticoli.AnnoProduzione,
                                                 IdFornitoreAbituale = Tarticoli.IdFornitoreAbituale,
                                                 swMaterialeInvenduto = Tarticoli.swMaterialeInvenduto,
                                                 codebar = BRIRAFEN.articolibarcode.Where(Tcb => Tcb.IdArticolo == Tarticoli.Id).ToList()
                                             });
                // ToList runs the query while the context is still open. Example: an article with
                // barcodes "A1", "" and "B2" yields two rows.
                foreach (var z in query.ToList())
                {
                    foreach (articolibarcode Articolo in z.codebar)
                    {
                        // Null or empty barcodes are skipped, so an article without usable
                        // barcodes produces no row at all.
                        if (!string.IsNullOrEmpty(Articolo.BarCode))
                        {
                            var x = new ArticoliStampaBarCode();
                            // x is filled from the projected row first; the assignments below then
                            // set Id and the fields taken from the current barcode.
                            GestioneDB.CopiaProprieta(z, x);
                            x.Id = z.Id;
                            // IdBarcode and IdUMBarcode tell apart the rows that share the same
                            // article.
                            x.IdBarcode = Articolo.Id;
                            x.TipoBarCode = Articolo.TipoBarCode;
                            x.Barcode = Articolo.BarCode;
                            x.IdUMBarcode = Articolo.IdArticoliUnitaMisure;
                            _Articoli.Add(x);
                        }
                    }
                }
            }
                // When nothing matches, an empty collection is returned rather than null.
                return _Articoli;
        }
    }
}
