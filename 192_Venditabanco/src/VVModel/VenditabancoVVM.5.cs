using GestioneAnagrafica;
using Libreria;
using LibreriaContabilita;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using LibreriaModelStampe;
using LibreriaModelStampe.Model;
using LibreriaStampe;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Media;
using MagazzinoVarie = LibreriaMagazzino.VarieMagazzino;

namespace Venditabanco.VVModel
{
    public partial class VenditabancoVVM : ZENRELORModel
    {
        #region "Dataentry-vaia"
        internal void CalcoloPrezzo()
        {
            // The price is computed only when none has been entered for the row yet, so a price
            // typed by the user is never overwritten.
            if (RigoScontrino.PrezzoUnitarioImputato == null)
            {
                // Stock is taken at the document date, within the document's year ending on 31
                // December and for the receipt's sezionale.
                Giacenza = Giacenze.CalcoloGiacenze(RigoScontrino.IdArticolo.Value, RigoScontrino.IdDeposito.Value, ScontrinoCorrente.DataDocumento.Year, (short)ScontrinoCorrente.Sezionale, new DateTime(ScontrinoCorrente.DataDocumento.Year, 12, 31), ScontrinoCorrente.DataDocumento,DGMagazzino);
                CalcoloPrezzi = new CalcoloPrezzi();
                CalcoloPrezzi.IdCliente = ScontrinoCorrente.IdClifor.Value;
                CalcoloPrezzi.Listino = ScontrinoCorrente.IdListinoVendita;
                CalcoloPrezzi.IdArticolo = RigoScontrino.IdArticolo.Value;
                CalcoloPrezzi.DataDocumento = ScontrinoCorrente.DataDocumento;
                CalcoloPrezzi.Quantita = RigoScontrino.Quantita.Value;
                CalcoloPrezzi.IdCategoria = ItemArticolo.IdCategoriaScontoVendita;
                CalcoloPrezzi.IdProduttore = ItemArticolo.IdProduttore != null ? (int?)ItemArticolo.IdProduttore : null;
                CalcoloPrezzi.IdUnitaMisura = RigoScontrino.IdUnitaMisura.Value;
                CalcoloPrezzi.CostoUltimo = Giacenza.CostoUltimo;
                CalcoloPrezzi.CostoAlto = Giacenza.CostoAlto;
                // A missing or zero highest cost falls back to the last cost, so the price
                // calculation always receives a cost basis.
                if (Giacenza.CostoAlto.IsNullOrZero()) CalcoloPrezzi.CostoAlto = Giacenza.CostoUltimo;
                CalcoloPrezzi.TipoCalcolo = string.Empty;
                CalcoloPrezzi.Prezzo = 0.0M;
                CalcoloPrezzi.Sconto01 = RigoScontrino.Sconto01;
                CalcoloPrezzi.Sconto02 = null;
                CalcoloPrezzi.Sconto03 = null;
                CalcoloPrezzi.ScontoImporto = null;
                CalcoloPrezzi.QuantitaPromozione = 0.0M;
                CalcoloPrezzi.QuantitaSconto = 0.0M;
                CalcoloPrezzi.TipoSconto = null;
                CalcoloPrezzi = Prezzi.CalcoloPrezzoCLiente(CalcoloPrezzi,DGMagazzino);
                if (CalcoloPrezzi.swPrezzoIvato == true)
                {
                    if (DocumentoMagazzinoCorrente.swPrezzoIvato == true )
                    {
                        // The list price includes the article's VAT, but the row may use a
                        // different VAT code. The article's tax is removed first and the row's tax
                        // is then added to that net. Reversing the two steps would apply the tax
                        // to the wrong base.
                        if (ItemArticolo.CodiceIva != RigoScontrino.CodiceIva)
                        {
                            CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo - Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, ItemArticolo.CodiceIva, false);
                            CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo + Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, RigoScontrino.CodiceIva, false);
                        }
                        // Zero or null decimal settings mean no rounding, so the price keeps full
                        // precision.
                        if (!DGMagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero()) CalcoloPrezzi.Prezzo = Libreria.FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo, DGMagazzino.CifreDecimaliPrezzoIvato.Value);
                    }
                    else
                    {
                        // The list price includes VAT but the document is net. The tax is removed
                        // with the flag set to true, which is the variant for a gross amount. The
                        // result is rounded to the net-price decimals, not the VAT-inclusive ones.
                        CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo - Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, RigoScontrino.CodiceIva, true);
                        if (!DGMagazzino.CifreDecimaliPrezzo.IsNullOrZero()) CalcoloPrezzi.Prezzo = Libreria.FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo, DGMagazzino.CifreDecimaliPrezzo.Value);
                    }
                }
                else if (DocumentoMagazzinoCorrente.swPrezzoIvato == true)
                {
                    // The list price is net and the document is VAT-inclusive, so the row's tax is
                    // added. A net list price on a net document is left as it is.
                    CalcoloPrezzi.Prezzo = CalcoloPrezzi.Prezzo + Libreria.Varie.CalcoloImposta(CalcoloPrezzi.Prezzo, RigoScontrino.CodiceIva, false);
                    if (!DGMagazzino.CifreDecimaliPrezzoIvato.IsNullOrZero()) CalcoloPrezzi.Prezzo = Libreria.FunzioniNumeriche.Arrotonda(CalcoloPrezzi.Prezzo, DGMagazzino.CifreDecimaliPrezzoIvato.Value);
                }
                // This rounding runs after the VAT conversion and decimal rounding above, so it
                // works on the final VAT-inclusive price. It applies only when the document is
                // VAT-inclusive and the setting is on.
                if (DocumentoMagazzinoCorrente.swPrezzoIvato == true && DGMagazzino.swArrotondamentoPrezzoIvato == true)
                {
                    decimal DecimaliPrz = CalcoloPrezzi.Prezzo;
                    // Rounds the VAT-inclusive price up to the next 5 cents. Only the cents are
                    // examined: 12.43 gives IntPrezzo 43 and DV 3, so the result is 40+5, i.e.
                    // 12.45. 12.47 gives 40+10, i.e. 12.50. 12.96 gives 90+10=100, so 12.00+1.00
                    // is 13.00. A last cent digit of 0 also becomes 5, so 12.40 turns into 12.45.
                    int IntPrezzo = (int)((CalcoloPrezzi.Prezzo * 100) % 100);
                    DecimaliPrz = DecimaliPrz - ((decimal)IntPrezzo / 100);
                    int DV = IntPrezzo % 10;
                    IntPrezzo = IntPrezzo - DV;
                    if (DV >= 0 && DV <= 5) DV = 5;
                    if (DV >= 6 && DV <= 9) DV = 10;
                    IntPrezzo = IntPrezzo + DV;
                    CalcoloPrezzi.Prezzo = DecimaliPrz + ((decimal)IntPrezzo / 100);
                }
                // With swAzzeraPrezzi set, the computed price and discounts are discarded and the
                // row keeps no imputed price.
                if (!swAzzeraPrezzi)
                {
                    RigoScontrino.PrezzoUnitarioImputato = CalcoloPrezzi.Prezzo;
                    RigoScontrino.Sconto01 = CalcoloPrezzi.Sconto01;
                    RigoScontrino.Sconto02 = CalcoloPrezzi.Sconto02;
                    RigoScontrino.Sconto03 = CalcoloPrezzi.Sconto03;
                    RigoScontrino.ScontoImporto = CalcoloPrezzi.ScontoImporto;
                    PrezzoArticolo = RigoScontrino.PrezzoUnitarioImputato;
                }
            }
        }
        #endregion

        internal void DopoQuantita()
        {
            UCVB.txtFocusQuantita.IsEnabled = false;
            RigoScontrino.QuantitaImputata = QuantitaArticolo;
            MovimentiMagazzino.CalcoloQuantita(QuantitaArticolo, RigoScontrino,DGMagazzino);
            // When the row's unit differs from the article's base unit and a conversion
            // coefficient exists, the keypad buffer is cleared.
            if (ItemArticolo!=null && RigoScontrino.IdUnitaMisura != ItemArticolo.IdUnitaMisura && !RigoScontrino.CoefficienteCaricoScarico.IsNullOrZero())
                CampoTastiera = string.Empty;
            UCVB.txtPrezzo.Focus();
        }

        internal void DopoPrezzo()
        {
            // A zero or missing price keeps focus on the price field, so a row cannot close
            // without a price.
            if (!PrezzoArticolo.IsNullOrZero())
            {
                UCVB.txtFocusPrezzo.IsEnabled = false;
                RigoScontrino.PrezzoUnitarioImputato = PrezzoArticolo;
                CampoTastiera = string.Empty;
                // A new row (Id 0) skips the discount fields and closes at once. An existing row
                // goes on to the percentage discount.
                if (RigoScontrino.Id == 0)
                    DopoScontoImporto();
                else
                    UCVB.txtSconto.Focus();
            }
            else
                UCVB.txtPrezzo.Focus();
        }

        internal void DopoCopie()
        {
            CampoTastiera = string.Empty;
            FocusArticolo();
        }

        internal void DopoSconto()
        {
            UCVB.txtFocusSconto.IsEnabled = false;
            RigoScontrino.Sconto01 = ScontoArticolo;
            CampoTastiera = string.Empty;
            UCVB.txtScontoImporto.Focus();
        }

        internal void DopoScontoImporto()
        {
            UCVB.txtFocusScontoImporto.IsEnabled = false;
            RigoScontrino.ScontoImporto = ScontoImportoArticolo;
            CampoTastiera = string.Empty;
            ChiudiRigo(true);
        }

        #region "Totale e calcolo netto"
        internal bool ctrNettoPagare()
        {
            // Pairing cleanup: an amount without a payment type is dropped first, then a type
            // without an amount. After both passes every remaining payment slot has both values.
            if (ScontrinoCorrente.IdTipoIncasso01.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso01 = null;
            if (ScontrinoCorrente.IdTipoIncasso02.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso02 = null;
            if (ScontrinoCorrente.IdTipoIncasso03.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso03 = null;
            if (ScontrinoCorrente.IdTipoIncasso04.IsNullOrZero()) ScontrinoCorrente.ImportoIncasso04 = null;
            if (ScontrinoCorrente.ImportoIncasso01.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso01 = null;
            if (ScontrinoCorrente.ImportoIncasso02.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso02 = null;
            if (ScontrinoCorrente.ImportoIncasso03.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso03 = null;
            if (ScontrinoCorrente.ImportoIncasso04.IsNullOrZero())
                ScontrinoCorrente.IdTipoIncasso04 = null;

            // The change is reset before any branch, so a negative net never leaves a stale change
            // value on screen.
            decimal? valore = CalcoloNetto();
            ImportoResto = null;
            // A negative net means the payments and discount exceed the total. The check fails,
            // and on tab 2 the cash discount is cleared so the user can re-enter it.
            if (valore < 0)
            {
                if (NumeroTabControl == 2) ScontrinoCorrente.ScontoCassa = null;
                return false;
            }
            else
            {
                // With nothing left to pay, the received amount is cleared, so the change becomes
                // null rather than equal to the received amount.
                if (valore == 0) ImportoRicevuto = null;
                ImportoResto = ImportoRicevuto - valore;
                UCVB.txtResto.Text = Libreria.FunzioniNumeriche.ToDecimal(ImportoResto).ToString("#####0.00");
                if (ImportoResto < 0)
                    UCVB.txtResto.Foreground = Brushes.Red;
                else
                    UCVB.txtResto.Foreground = Brushes.Black;
                ScontrinoCorrente.NettoPagare = valore;
                switch (NumeroTabControl)
                {
                    case 0:
                    case 1:
                        if (ImportoResto < 0)
                            UCVB.txtResto.Foreground = Brushes.Red;
                        else
                            UCVB.txtResto.Foreground = Brushes.Black;
                        break;

                    case 2:
                        if (ImportoResto < 0)
                            UCVB.txtResto1.Foreground = Brushes.Red;
                        else
                            UCVB.txtResto1.Foreground = Brushes.Black;
                        break;
                }
                return true;
            }
        }

        /// <summary>
        /// Each press of an amount key adds to the received amount and refreshes the change
        /// immediately.
        /// </summary>
        internal void AggiuntiRicevuto(decimal importo)
        {
            ImportoRicevuto = Libreria.FunzioniNumeriche.AggiungiValore(ImportoRicevuto, importo);
            ctrNettoPagare();
        }

        internal decimal? CalcoloNetto()
        {
            // Net to pay = document total − cash discount − the four payment amounts. Example: 100
            // − 5 − 20 = 75 to pay in cash.
            decimal? valore = ScontrinoCorrente.TotaleDocumento;
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ScontoCassa);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso01);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso02);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso03);
            valore = Libreria.FunzioniNumeriche.SottraiValore(valore, ScontrinoCorrente.ImportoIncasso04);
            return valore;
        }
        #endregion

        #region "Ricalcoli"
        internal void RicalcoloTotali()
        {
            // Order matters here. Row totals come first, then document aggregates, and the
            // movement is saved before the net and change are recomputed from the fresh total.
            MovimentiMagazzino.CalcoloTotaleDocumento(DocumentoMagazzinoCorrente, ScontrinoCorrente, true,DGMagazzino);
            MovimentiMagazzino.CalcoloTotaliDocumento(ScontrinoCorrente);
            MovimentiMagazzino.AggiornaMovimento(ScontrinoCorrente,false);
            ctrNettoPagare();
        }

        #endregion

        #region "Scontrino su registratore di cassa"
        private RegistratoreCassa TipoRegistratore(RegistratoreCassa Scontrino)
        {
            Stampantiruoli rtruolo = MagazzinoVarie.LeggiRT(DocumentoMagazzinoCorrente.IdRegistratoreCassa.Value);
            // RTTipo must match a TipoRegistratoreCassa member name exactly, otherwise Enum.Parse
            // throws and no command is sent.
            Scontrino.TipoRegistratore = (TipoRegistratoreCassa)Enum.Parse(typeof(TipoRegistratoreCassa), rtruolo.RTTipo);
            Scontrino.CodiceDocumento = DocumentoMagazzinoCorrente.TipoDocumentoStampa;
            Scontrino.ModelloRT = rtruolo.RTModello;
            Scontrino.Matricola = rtruolo.RTMatricola;
            // The network port is read only when an IP address is set. A non-numeric port throws
            // in Convert.ToInt32.
            if (!String.IsNullOrEmpty(rtruolo.RTIndirizzoIP))
            {
                Scontrino.IndirizzoIP = rtruolo.RTIndirizzoIP;
                if (!String.IsNullOrEmpty(rtruolo.RTPorta))
                    Scontrino.PortaIndirizzoIP = Convert.ToInt32(rtruolo.RTPorta);
            }
            return Scontrino;
        }
        internal void RichiamoScontrino()
        {
            // An unnumbered receipt has not been issued and is deleted before another one is
            // recalled.
            if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
                provider.CancellaMovimento(ScontrinoCorrente);
            VaiaDataScontrino = DataLavoro;
            WPFVenditabancoRichiamoScontrino VRichiamoScontrino = new WPFVenditabancoRichiamoScontrino(this);
            VRichiamoScontrino.ShowDialog();
            // Only an explicit cancel aborts. A dialog closed with no result still proceeds to the
            // search.
            if (VRichiamoScontrino.DialogResult.HasValue && !VRichiamoScontrino.DialogResult.Value) return;
            if (!VaiaDataScontrino.HasValue || String.IsNullOrEmpty(VaiaNumeroScontrino))
                MessageBox.Show("Dati non sufficienti per ricerca", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            else
            {
                int IDScontrino = MovimentiMagazzino.GetMovimentoMagazzino(DocumentoMagazzinoCorrente.Id, VaiaDataScontrino, VaiaNumeroScontrino, ScontrinoSezionale);
                if (IDScontrino != 0)
                {
                    ScontrinoCorrente = new Movimentimagazzino();
                    ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                    ScontrinoCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                    ScontrinoCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                    ScontrinoCorrente = MovimentiMagazzino.GetMovimentoMagazzino(IDScontrino);
                    MovimentiMagazzino.LetturaArticoli(ScontrinoCorrente);
                    MovimentiMagazzino.CalcoloNettoPagare(ScontrinoCorrente);
                    swNrDocumento = Visibility.Visible;
                    // For corrispettivi accounting, the recalled receipt's journal entry is
                    // registered with -1.
                    if (DocumentoMagazzinoCorrente.swContabilizzazioneCorrispettivi == true)
                        RegistraPNCorrispettivi(-1);
                    UCVB.txtNumeroDocumento.Text = ScontrinoCorrente.NumeroDocumento;
                    RichiamoPannelloIniziale();
                }
                else
                    MessageBox.Show("Movimento inesistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
            }
        }

        internal void SospensioneScontrino()
        {
            if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                // The receipt Id is the number shown to the user and is later used to recall the
                // receipt. Only unnumbered receipts can be suspended.
                ScontrinoSospeso = ScontrinoCorrente.Id;
                MessageBox.Show("Scontrino sospeso nr. " + ScontrinoCorrente.Id, Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                NuovoScontrino(true);
            }
        }

        internal void RichiamoScontrinoSospeso()
        {
            if (String.IsNullOrEmpty(ScontrinoCorrente.NumeroDocumento))
            {
                bool swCancella = true;
                // The current receipt is deleted unless it has rows and the user chooses to keep
                // it. A kept receipt becomes the suspended one at the end, so the two are swapped.
                if (ScontrinoCorrente.ListaMovimentiArticoli != null && ScontrinoCorrente.ListaMovimentiArticoli.Count() > 0)
                    if (MessageBox.Show("Conservo lo scontrino attuale?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes) swCancella = false;
                if (swCancella)
                    provider.CancellaMovimento(ScontrinoCorrente);
                else
                    ScontrinoAttuale = ScontrinoCorrente.Id;
            }
            // NumeroScontrino 0 means no receipt was chosen, so the current state is left
            // unchanged apart from the deletion above.
            if (NumeroScontrino != 0)
            {
                ScontrinoCorrente = new Movimentimagazzino();
                ScontrinoCorrente.ListaMovimentiArticoli = new ObservableCollection<Movimentimagazzinoarticoli>();
                ScontrinoCorrente.ListaMovimentiConti = new ObservableCollection<Movimentimagazzinoconti>();
                ScontrinoCorrente.ListaMovimentiIva = new ObservableCollection<Movimentimagazzinoiva>();
                ScontrinoCorrente = MovimentiMagazzino.GetMovimentoMagazzino(NumeroScontrino);
                if (ScontrinoCorrente == null)
                {
                    MessageBox.Show("Scontrino non esistente", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.OK, MessageBoxImage.Information);
                    NuovoScontrino(true);
                }
                else
                {
                    MovimentiMagazzino.LetturaArticoli(ScontrinoCorrente);
                    MovimentiMagazzino.CalcoloNettoPagare(ScontrinoCorrente);
                    swNrDocumento = Visibility.Hidden;
                    // The number is reset so a later call does not reload the same receipt.
                    NumeroScontrino = 0;
                    RichiamoPannelloIniziale();
                }
                ScontrinoSospeso = ScontrinoAttuale;
            }
        }

        internal void RistampaScontrino()
        {
            if (MessageBox.Show("Confermi la ristampa dell'ultimo scontrino?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
            {
                RegistratoreCassa Scontrino = new RegistratoreCassa();
                // "R" asks the register to reprint bridator last receipt, so no articles or totals are
                // attached.
                Scontrino.TipoMovimento = "R";
                Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                Scontrino = TipoRegistratore(Scontrino);
                CollegaRT(Scontrino);
            }
        }

        internal void AperturaCassetto()
        {
            RegistratoreCassa Scontrino = new RegistratoreCassa();
            // "A" opens the drawer, after which focus returns to article entry.
            Scontrino.TipoMovimento = "A";
            Scontrino.DataDocumento = DateTime.Now;
            Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            Scontrino = TipoRegistratore(Scontrino);
            CollegaRT(Scontrino);
            FocusArticolo();
        }

        internal void ChiusuraGiornaliera()
        {
            RegistratoreCassa Scontrino = new RegistratoreCassa();
            // "CG" triggers daily closure on the fiscal register.
            Scontrino.TipoMovimento = "CG";
            Scontrino.DataDocumento = DateTime.Now;
            Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            Scontrino = TipoRegistratore(Scontrino);
            CollegaRT(Scontrino);
        }

        internal void RiepilogoGiornaliero()
        {
            RegistratoreCassa Scontrino = new RegistratoreCassa();
            // "RG" requests the daily report, with no closure.
            Scontrino.TipoMovimento = "RG";
            Scontrino.DataDocumento = DateTime.Now;
            Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
            Scontrino = TipoRegistratore(Scontrino);
            CollegaRT(Scontrino);
        }

        internal void EmissioneIncassoCredito()
        {
            // Nothing is sent for a zero or missing credit amount.
            if (!IncassoCredito.IsNullOrZero())
                if (MessageBox.Show("Confermi l'incasso a credito?", Libreria.InfoGlobali.TitoloMessaggio, MessageBoxButton.YesNo, MessageBoxImage.Question, MessageBoxResult.No) == MessageBoxResult.Yes)
                {
                    RegistratoreCassa Scontrino = new RegistratoreCassa();
                    Scontrino.TipoMovimento = "C";
                    Scontrino.ListaArticoli = new ObservableCollection<RegistratoreCassaDettaglio>();
                    Scontrino = TipoRegistratore(Scontrino);
                    Scontrino.TotaleDocumento = IncassoCredito.Value;
                    CollegaRT(Scontrino);
                }
            // A new receipt is started even when there is no credit or the user declines.
            NuovoScontrino(true);
        }
        #endregion
    }
}
