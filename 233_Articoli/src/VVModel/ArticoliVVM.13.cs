/*
 * Two article actions for the view model. StampaBarCode turns each selected row of
 * ListaArticoliStampaBarCode into a label record, reloads the article into ItemCorrente for VAT,
 * image and purchase data, works out gross and net sale prices from the swPrezziIvati flag, and
 * opens a modal label window. Immagine stores every article image found in the shared attachments
 * folder as base64 text through provider. ItemCorrente is left holding the last printed article.
 */
using System;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Linq;
using System.Windows.Controls;
using Articoli.DataAccess;
using Articoli.Model;
using Libreria;

// ReSharper disable InconsistentNaming

namespace Articoli.VVModel
{
    public partial class ArticoliVVM : INotifyPropertyChanged
    {
        internal void StampaBarCode()
        {
            // With no list or no selected row it returns before building anything, so the label
            // window never opens empty.
            if (ListaArticoliStampaBarCode == null || ListaArticoliStampaBarCode.Count(x => x.swSelezione) == 0)
                return;

            var quantita = new ObservableCollection<LibreriaModelStampe.Model.Etichette>();

            foreach (var art in ListaArticoliStampaBarCode.Where(x => x.swSelezione))
            {
                // Barcode, codes, quantity and sale price come from the row; VAT code, load
                // coefficient, image, purchase price and catalog come from the reloaded article.
                ItemCorrente = LeggiArticolo(art.Id);

                var singoleEtichette = new LibreriaModelStampe.Model.Etichette();

                singoleEtichette.CodiceBarra = art.Barcode;
                singoleEtichette.TipoCodiceBarra = art.TipoBarCode;
                singoleEtichette.Articolo = art.Codice;
                singoleEtichette.Produttore = art.Produttore;
                singoleEtichette.Descrizione = art.Descrizione;
                singoleEtichette.Quantita = art.Quantita;
                if (!ItemCorrente.CoefficienteCarico.IsNullOrZero())
                    singoleEtichette.CoefficienteCarico = ItemCorrente.CoefficienteCarico.ToString();
                singoleEtichette.CodiceIva = ItemCorrente.CodiceIva;
                // The path has the form \\server\share\articoli\allegati\name and is built even
                // when no image name is set.
                singoleEtichette.Immagine = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa+@"\articoli\allegati\" + ItemCorrente.Immagine;

                // Both sale price fields stay unset when the row has no sale price or it is zero.
                if (!art.PrezzoVendita.IsNullOrZero())
                {
                    decimal valore;
                    decimal valoreNonIvati;
                    if (!ItemCorrente.swPrezziIvati)
                    {
                        // Net prices are grossed up: a net 10.00 with a computed tax of 2.20 gives
                        // 12.20.
                        decimal? prezzo = (art.PrezzoVendita + Libreria.Varie.CalcoloImposta(art.PrezzoVendita.ToDecimal(), ItemCorrente.CodiceIva));
                        valore = prezzo.Value.Arrotonda(2);
                    }
                    else
                        valore = art.PrezzoVendita.ToDecimal().Arrotonda(2);

                    // The format always shows two decimals and at least one integer digit, so 5
                    // prints as "5.00".
                    singoleEtichette.PrezzoVendita = valore.ToString("##0.00");

                    if (ItemCorrente.swPrezziIvati)
                    {
                        // Gross stored price: net is price minus the tax contained in it, so
                        // CalcoloImposta is called with bridator extra flag set.
                        decimal? prezzo = (art.PrezzoVendita - Libreria.Varie.CalcoloImposta(art.PrezzoVendita.ToDecimal(), ItemCorrente.CodiceIva,true));
                        // Here a gross 12.20 whose contained tax is 2.20 gives a net 10.00.
                        valoreNonIvati = prezzo.Value.Arrotonda(2);
                    }
                    else
                        valoreNonIvati = art.PrezzoVendita.ToDecimal().Arrotonda(2);

                    singoleEtichette.PrezzoNonIvato = valoreNonIvati.ToString("##0.00");
                }

                if (!ItemCorrente.PrezzoAcquisto.IsNullOrZero())
                {
                    // Unlike the sale price, the purchase price is not rounded before being stored
                    // as text.
                    if (!ItemCorrente.swPrezziIvati)
                        singoleEtichette.PrezzoAcquisto = (ItemCorrente.PrezzoAcquisto.ToDecimal() + Libreria.Varie.CalcoloImposta(ItemCorrente.PrezzoAcquisto.ToDecimal(), ItemCorrente.CodiceIva, true)).ToString();
                    else
                        singoleEtichette.PrezzoAcquisto = ItemCorrente.PrezzoAcquisto.ToDecimal().ToString();
                    // The coded cost is computed from the string just stored, parsed back with
                    // Convert.ToDecimal under the current culture.
                    singoleEtichette.PrezzoAcquistoCodifica = LibreriaMagazzino.VarieMagazzino.CalcoloCostoLettere(DGMagazzino, Convert.ToDecimal(singoleEtichette.PrezzoAcquisto));
                }

                singoleEtichette.Catalogo = ItemCorrente.CodiceCatalogo;

                quantita.Add(singoleEtichette);
            }

            var ww = new WPFStampaEtichette(quantita);
            // The window is modal, so the method returns only after it closes.
            ww.ShowDialog();
        }

        internal void Immagine()
        {
            foreach (var art in ListaArticoli)
            {
                // Articles without an image name, or whose file is missing, are skipped without
                // notice.
                if (!string.IsNullOrEmpty(art.Immagine))
                {
                    var path = @"\\" + Libreria.InfoGlobali.NomeServer + @"\" + Libreria.InfoGlobali.NomeCartellaCondivisa+@"\articoli\allegati\" + art.Immagine;

                    if (System.IO.File.Exists(path))
                    {
                        byte[] fileStream = System.IO.File.ReadAllBytes(path);
                        var txt = Convert.ToBase64String(fileStream);
                        // Provenienza "ART" together with the article Id ties the attachment to
                        // its article.
                        var da = new Documentiallegati {Provenienza = "ART", IdProvenienza = art.Id, FileAllegato = txt};
                        provider.AggiornaAllegato(da);
                    }

                }
            }
            // The message appears once the loop ends, however many images were stored.
            System.Windows.MessageBox.Show("Fine");
        }
    }
}
