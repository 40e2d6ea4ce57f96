/*
 * Manages the current article's barcodes and the bulk creation and checking of barcodes. Single
 * codes follow an edit cycle: AggiungiBarcode or ModificaBarcode fills ItemBarcodeCorrente and
 * raises swBarcode, and the enable checks validate it. AggiornaBarcode or CancellaBarcode then
 * calls the provider, and LeggiBarcode merges the result into ItemCorrente.ListaBarcode.
 * VisualizzaBarcode and StampaBarcode render the edited code as an image and as a label.
 * CreaCodebar gives each filtered article lacking a code of the chosen type a new number, checked
 * against ElencoBarCode; DuplicatiBarcode later scans that list and reports codes held by more
 * than one article.
 */
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaStampe;
using Main;
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Articoli.VVModel
{
    public partial class ArticoliVVM
    {
        // ***** FUNZIONAMENTO BARCODE
        private bool AbilitaAggiornaBarcodeCommand()
        {
            // Saving needs a non-empty BarCode. It must not repeat, with the same type, in another
            // row of the same article, and provider.ctrBarcode must not count it more than once.
            // IsValid and IsDuplicate are written on the row as a side effect.
            bool result = false;

            if (ItemBarcodeCorrente != null && ItemBarcodeCorrente != null)
            {
                ItemBarcodeCorrente.IsValid = true;
                string req = "Campo obbligatorio";
                string Errorevalidazione = null;

                if (string.IsNullOrEmpty(ItemBarcodeCorrente.BarCode))
                {
                    ItemBarcodeCorrente.IsValid = false;
                    Errorevalidazione = req;
                }

                ItemBarcodeCorrente.IsDuplicate = false;
                int contaDuplicati = 0;

                // The local check compares other rows (different Id) of the same article that have
                // the same type and code.
                if (!string.IsNullOrEmpty(ItemBarcodeCorrente.BarCode))
                    if (ItemCorrente.ListaBarcode != null)
                        contaDuplicati = ItemCorrente.ListaBarcode.Where(x => x.Id != ItemBarcodeCorrente.Id & x.IdArticolo == ItemBarcodeCorrente.IdArticolo & x.TipoBarCode == ItemBarcodeCorrente.TipoBarCode & x.BarCode == ItemBarcodeCorrente.BarCode).Count();

                result = ItemBarcodeCorrente.IsValid;

                if (contaDuplicati != 0)
                {
                    result = false;
                    ItemBarcodeCorrente.IsDuplicate = true;
                }

                // The provider count reuses contaDuplicati and is asked even when the code is
                // empty. A count of 1 still passes; only more than 1 marks a duplicate.
                contaDuplicati = provider.ctrBarcode(ItemBarcodeCorrente.TipoBarCode, ItemBarcodeCorrente.BarCode);

                if (contaDuplicati > 1)
                {
                    result = false;
                    ItemBarcodeCorrente.IsDuplicate = true;
                }
            }

            return result;
        }

        /// <summary>
        /// Deletion needs a stored row, that is, a non-zero Id.
        /// </summary>
        private bool AbilitaCancellaBarcodeCommand()
        {
            bool result = false;

            if (ItemBarcodeCorrente != null && ItemBarcodeCorrente != null)
            {
                if (ItemBarcodeCorrente.Id == 0)
                    result = false;
                else
                    result = true;
            }

            return result;
        }

        /// <summary>
        /// Printing likewise needs an edited row with a non-zero Id.
        /// </summary>
        private bool AbilitaStampaBarcodeCommand()
        {
            if (ItemBarcodeCorrente == null || ItemBarcodeCorrente.Id == 0)
                return false;
            return true;
        }

        /// <summary>
        /// Starts a new code for the current article and focuses the text box in UCAB, which must
        /// be set.
        /// </summary>
        public void AggiungiBarcode()
        {
            ItemBarcodeCorrente = new Model.Articolibarcode();
            ItemBarcodeCorrente.IdArticolo = ItemCorrente.Id;
            swBarcode = true;
            UCAB.txtBarcode.Focus();
        }

        /// <summary>
        /// A failed save leaves the edit open; on success the list copy is replaced, or the row is
        /// added.
        /// </summary>
        public void AggiornaBarcode()
        {
            if (!provider.AggiornaBarcode(ItemBarcodeCorrente))
                return;

            LeggiBarcode("A");
        }

        /// <summary>
        /// With "A" the edited row replaces bridator old copy in the list, or is added if new. Any other
        /// value, as "C" after a delete, only removes it. Editing is then reset.
        /// </summary>
        private void LeggiBarcode(string tipo)
        {
            // Looks the row up by Id; when nothing matches, nothing is removed.
            Model.Articolibarcode aBarcode = ItemCorrente.ListaBarcode.FirstOrDefault(x => x.Id == ItemBarcodeCorrente.Id);
            if (aBarcode != null)
                ItemCorrente.ListaBarcode.Remove(aBarcode);

            if (tipo == "A")
                ItemCorrente.ListaBarcode.Add(ItemBarcodeCorrente);

            ItemBarcodeCorrente = new Model.Articolibarcode();
            swBarcode = false;
        }

        public void CancellaBarcode()
        {
            // No is passed as the default result of the prompt; only Yes continues to the provider
            // delete.
            if (MessageBox.Show("Confermi la cancellazione?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.No)
                return;

            if (!provider.CancellaBarcode(ItemBarcodeCorrente))
                return;

            LeggiBarcode("C");
        }

        /// <summary>
        /// Editing works on item.Clone(); the list entry is replaced only through LeggiBarcode
        /// after a successful save.
        /// </summary>
        public void ModificaBarcode(Articoli.Model.Articolibarcode item)
        {
            ItemBarcodeCorrente = new Model.Articolibarcode();
            ItemBarcodeCorrente = item.Clone() as Model.Articolibarcode;
            swBarcode = true;
        }

        internal void VisualizzaBarcode()
        {
            // The image is cleared first, so a previous picture does not stay when the code or
            // type is empty or no image comes back.
            UCAB.ImgBarcode.Source = null;
            if (!string.IsNullOrEmpty(ItemBarcodeCorrente.BarCode) && !string.IsNullOrEmpty(ItemBarcodeCorrente.TipoBarCode))
            {
                LibreriaBarcode barcode = new LibreriaBarcode();
                string imgsrc = string.Empty;
                // Height is 110 for every type except "39", which gets 230; width 50 and the BMP
                // format are fixed.
                int iAltezza = 110;
                if (ItemBarcodeCorrente.TipoBarCode == "39") iAltezza = 230;
                // The returned string is used as a Uri for a BitmapImage; an empty result leaves
                // no image.
                imgsrc = barcode.ConverterCodeBar(ItemBarcodeCorrente.BarCode.Trim(), ItemBarcodeCorrente.TipoBarCode, 50, iAltezza, "BMP");
                barcode.Dispose();

                if (!string.IsNullOrEmpty(imgsrc) && imgsrc != null) UCAB.ImgBarcode.Source = new System.Windows.Media.Imaging.BitmapImage(new Uri(imgsrc));
            }
        }

        public void StampaBarcode()
        {
            // Builds one label from the edited barcode and the current article, then opens the
            // label print dialog with just that label.
            LibreriaModelStampe.Model.Etichette LEtichette = new LibreriaModelStampe.Model.Etichette();

            LEtichette.CodiceBarra = ItemBarcodeCorrente.BarCode;
            LEtichette.TipoCodiceBarra = ItemBarcodeCorrente.TipoBarCode;
            LEtichette.Articolo = ItemCorrente.Codice;
            LEtichette.Produttore = ItemCorrente.Produttore;
            LEtichette.Descrizione = ItemCorrente.Descrizione;

            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.CoefficienteCarico)) LEtichette.CoefficienteCarico = ItemCorrente.CoefficienteCarico.ToString();
            LEtichette.CodiceIva = ItemCorrente.CodiceIva;
            // UNC path into the articoli\allegati folder of the shared folder on
            // InfoGlobali.NomeServer.
            LEtichette.Immagine = "\\\\" + Libreria.InfoGlobali.NomeServer + "\\" + Libreria.InfoGlobali.NomeCartellaCondivisa + "\\articoli\\allegati\\" + ItemCorrente.Immagine;

            // PrezzoVendita receives the tax-inclusive price and PrezzoNonIvato the net price,
            // both rounded to 2 decimals. swPrezziIvati tells which of the two the stored price
            // already is. The tax from CalcoloImposta is added to a net price or subtracted from a
            // gross one: a net 10.00 whose tax comes back as 2.20 gives 12.20 and 10.00.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.PrezzoVendita))
            {
                decimal impostaval = 0;
                decimal ivazione = 0;

                if(!ItemCorrente.swPrezziIvati)
                {
                    impostaval = Libreria.Varie.CalcoloImposta(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoVendita), ItemCorrente.CodiceIva, false);
                    ivazione = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoVendita) + impostaval, 2);
                }
                else
                    ivazione = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoVendita), 2);

                // At least one integer digit and exactly two decimals, so 0.5 prints as 0.50.
                LEtichette.PrezzoVendita = ivazione.ToString("##0.00");

                if (ItemCorrente.swPrezziIvati)
                {
                    impostaval = Libreria.Varie.CalcoloImposta(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoVendita), ItemCorrente.CodiceIva, true);
                    ivazione = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoVendita) - impostaval, 2);
                }
                else
                    ivazione = Libreria.FunzioniNumeriche.Arrotonda(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoVendita), 2);

                LEtichette.PrezzoNonIvato = ivazione.ToString("##0.00");
            }

            // The label's purchase price is the gross figure kept as an unformatted string. It is
            // parsed back with Convert.ToDecimal to produce the coded form from
            // CalcoloCostoLettere.
            if (!Libreria.FunzioniNumeriche.IsNullOrZero(ItemCorrente.PrezzoAcquisto))
            {
                if (!ItemCorrente.swPrezziIvati)
                {
                    LEtichette.PrezzoAcquisto = (Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoAcquisto) + Libreria.Varie.CalcoloImposta(Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoAcquisto), ItemCorrente.CodiceIva, true)).ToString();
                }
                else
                {
                    LEtichette.PrezzoAcquisto = Libreria.FunzioniNumeriche.ToDecimal(ItemCorrente.PrezzoAcquisto).ToString();
                }
                LEtichette.PrezzoAcquistoCodifica = LibreriaMagazzino.VarieMagazzino.CalcoloCostoLettere(DGMagazzino, Convert.ToDecimal(LEtichette.PrezzoAcquisto));
            }
            LEtichette.Catalogo = ItemCorrente.CodiceCatalogo;

            System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.Etichette> listaUC = new System.Collections.ObjectModel.ObservableCollection<LibreriaModelStampe.Model.Etichette>();
            listaUC.Add(LEtichette);

            WPFStampaEtichette LStampaEtichette = new WPFStampaEtichette(listaUC);
            LStampaEtichette.ShowDialog();
        }

        // ***** CREAZIONE E VERIFICA BARCODE
        internal void BarcodeCrea()
        {
            // Shows the barcode-creation panel, bound to this view model, as the only child of
            // UCA.FunzioniVarie.
            UCArticoliCreaBarcode ucbarcode = new UCArticoliCreaBarcode(this);
            UCA.FunzioniVarie.Children.Clear();
            UCA.FunzioniVarie.Children.Add(ucbarcode);
        }

        internal void CreaCodebar()
        {
            // numerocg holds the last number used and is raised before each use, so the first new
            // code gets CreaNumeratore itself.
            int numerocg = CreaNumeratore - 1;
            string codbar = null;
            string numcg = string.Empty;
            string formatoPrefisso = null;
            // Format string of zeros as long as the configured prefix length: a length of 3 gives
            // "000", so prefix 80 prints as 080.
            formatoPrefisso = CreaFormatoStringa((int)DGMagazzino.BarCodeEAN13Prefisso, '0');

            // istruzioni per creare un barcode univoco
            int strlenpr = int.Parse(CreaTipoBarCode);

            // CreaTipoBarCode holds the code length as text ("13" or "8"). A non-zero prefix takes
            // its digits from that length.
            if (CreaPrefisso != 0)
            {
                codbar = CreaPrefisso.ToString(formatoPrefisso);
                strlenpr = strlenpr - DGMagazzino.BarCodeEAN13Prefisso.Value;
            }

            // The number format has one zero fewer than the remaining length. Example: 13 with a
            // 3-digit prefix leaves 10, giving 9 zeros, so number 42 formats as 000000042.
            numcg = numcg.PadLeft(strlenpr - 1, '0');

            FiltriArticoli = new LibreriaMagazzino.Model.FiltriArticoli();
            LibreriaMagazzino.WPFFiltriArticoli y = new LibreriaMagazzino.WPFFiltriArticoli();
            // The filter dialog returns the filters; an explicit false result stops before any
            // code is created.
            FiltriArticoli = y.ShowDialog(); // dialogo per poter filtrare e aggiungere gli articoli nelle liste
            if (y.DialogResult.HasValue && !y.DialogResult.Value)
                return;

            ObservableCollection<Articoli.Model.ArticoliStampa> lista = new ObservableCollection<Model.ArticoliStampa>();
            // Every article is read, then each one is tested against those filters in turn.
            lista = provider.GetArticoliStampa();

            foreach (Articoli.Model.ArticoliStampa item in lista)
            {
                if (VarieMagazzino.CercaArticoliFiltro(FiltriArticoli, ListaGruppiMerceologici, item.IdProduttore, item.IdCategoriaScontoAcquisti, item.IdCategoriaScontoVendita, item.IdGruppoMerce, item.IdFornitoreAbituale, item.AreaGeografica, item.AnnoProduzione, item.DataFineUtilizzo, item.TipoArticolo, item.htlTipoServizio))
                {
                    string codicebarre = string.Empty;
                    if (codbar != null) codicebarre = codbar;

                    ItemCorrente = new Articoli.Model.Articoli();
                    // ItemCorrente is reloaded for each matching article, so after the loop it
                    // holds the last one read; CaricaArticoli then reloads the list.
                    ItemCorrente = LeggiArticolo(item.Id);

                    // Articles that already have a code of the requested type are skipped.
                    if (ItemCorrente.ListaBarcode.Where(x => x.TipoBarCode == CreaTipoBarCode).Count() == 0)
                    {
                        // When the article has a producer, a size list and a colour, the provider
                        // builds its codes starting from numerocg.
                        if (!string.IsNullOrEmpty(ItemCorrente.Produttore) && ItemCorrente.ListaTaglie != null && ItemCorrente.tcIdColore != null)
                            provider.BarCodeTaglie(numerocg, ItemCorrente, DGMagazzino, ListaProduttori, CreaTipoBarCode);                        
                        else
                        {
                            // Numbers are tried upward until the resulting code is not in
                            // ElencoBarCode, so codes already held by any article are skipped.
                            numerocg = numerocg + 1;
                            codicebarre = CreaBarcode(codbar, numerocg, numcg);
                            while (ElencoBarCode.FirstOrDefault(x => x.CodiceBarCode == codicebarre) != null)
                            {
                                numerocg = numerocg + 1;
                                codicebarre = CreaBarcode(codbar, numerocg, numcg);
                            }

                            provider.AggiungiBarcode(codicebarre, CreaTipoBarCode, ItemCorrente.Id);

                            // The new code is recorded in ElencoBarCode, so later articles in the
                            // same run cannot receive it.
                            Articoli.Model.ListaBarcode itembar = new Articoli.Model.ListaBarcode();
                            itembar.IdArticolo = item.Id;
                            itembar.CodiceBarCode = codicebarre;
                            ElencoBarCode.Add(itembar);
                        }
                    }
                }
            }

            CaricaArticoli(TipoRicercaAnagrafica.Codice);
            UCA.FunzioniVarie.Children.Clear();
            MessageBox.Show("Fine creazione", Libreria.InfoGlobali.TitoloMessaggio);
        }

        /// <summary>
        /// Joins the optional prefix and the zero-padded number, then passes the text to Encodectr
        /// for the chosen type. Types other than "13" and "8" are passed as UNSPECIFIED.
        /// </summary>
        private string CreaBarcode(string codbar, int numero, string lunghezzacodbar)
        {
            string results = string.Empty;

            LibreriaBarcode barcode = new LibreriaBarcode();
            LibreriaStampe.TYPE xtipo = LibreriaStampe.TYPE.UNSPECIFIED;
            switch (CreaTipoBarCode)
            {
                case "13":
                    xtipo = LibreriaStampe.TYPE.EAN13;
                    break;

                case "8":
                    xtipo = LibreriaStampe.TYPE.EAN8;
                    break;
            }

            if (codbar != null)
                results = codbar + numero.ToString(lunghezzacodbar);
            else
                results = numero.ToString(lunghezzacodbar);

            results = barcode.Encodectr(xtipo, results.Trim());

            return results;
        }

        /// <summary>
        /// Returns lunghezza copies of carattere; a length of 0 gives an empty string.
        /// </summary>
        private string CreaFormatoStringa(int lunghezza, char carattere)
        {
            string results = string.Empty;
            results = results.PadLeft(lunghezza, carattere);
            return results;
        }

        internal void DuplicatiBarcode()
        {
            // Each distinct code found more than once in ElencoBarCode adds one report row per
            // holder. ListaArticoli must contain every IdArticolo involved, because First is used
            // to read the article data.
            List<string> contacod = new List<string>(ElencoBarCode.Select(x => x.CodiceBarCode).Distinct());
            ObservableCollection<Articoli.Model.BarcodeDoppi> stampadoppi = new ObservableCollection<Model.BarcodeDoppi>();

            foreach (string item in contacod)
            {
                if (ElencoBarCode.Count(x => x.CodiceBarCode == item) > 1)
                {
                    foreach (Articoli.Model.ListaBarcode lba in ElencoBarCode.Where(x => x.CodiceBarCode == item))
                    {
                        Articoli.Model.BarcodeDoppi b = new Articoli.Model.BarcodeDoppi();
                        b.Barcode = item;
                        b.Codice = ListaArticoli.First(x => x.Id == lba.IdArticolo).Codice;
                        b.Produttore = ListaArticoli.First(x => x.Id == lba.IdArticolo).Produttore;
                        b.Descrizione = ListaArticoli.First(x => x.Id == lba.IdArticolo).Descrizione;
                        stampadoppi.Add(b);
                    }
                }
            }
            // The report opens only when at least one duplicate was found; otherwise nothing is
            // shown.
            if (stampadoppi.Count() != 0)
            {
                List<Main.ParametriReport> ListaParametri = new List<ParametriReport>();
                Main.ParametriReport pr = new ParametriReport();
                pr.Nome = "RagionprineVaneAzienda";
                pr.Valore = AziendaCorrente.RagionprineVane;
                ListaParametri.Add(pr);

                Main.ElsatixRepo ldod = new Main.ElsatixRepo("Articoli", stampadoppi, "ArticoliBarcode.rdlc", ListaParametri);
                ldod.ShowDialog();
            }
        }
    }
}
