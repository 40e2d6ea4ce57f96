/*
 * Code-behind for the article list, bound to the shared ArticoliVVM, which it also gets back
 * through model.UCA. Most buttons only forward to a view-model method. On load it sets which
 * buttons can be seen, hides the stock column, and restores the saved column order.
 * CalcoloGiacenze toggles that stock column. Showing it computes stock for the rows that pass the
 * current filter, in one active depot. If more than one depot is active, the user picks it. It
 * then writes the values and colours into the rows and widens the control from 745 to 825.
 */
using Articoli.Model;
using Articoli.VVModel;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace Articoli;

/// <summary>
/// Interaction logic for UCArticoli.xaml
/// </summary>
public partial class UCArticoli : UserControl
{
    /// <summary>
    /// Set only by the constructor. Every handler below dereferences it without a null check.
    /// </summary>
    ArticoliVVM? model = null;

    public UCArticoli(ArticoliVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
        // Registering this control on the view-model lets the view-model reach it.
        model.UCA = this;
    }

    /// <summary>
    /// The import-from-company button stays visible only when at least one company exists and the
    /// article list is still empty. With one company and zero articles it shows; with any article
    /// loaded it is hidden.
    /// </summary>
    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        //Aziende
        if (model.ListaAziende.Count() == 0 || model.ListaArticoli.Count() != 0)
            btnImportAzienda.Visibility = Visibility.Hidden;

        //Bottoni navigazione
        model.Pannello.Visibility = Visibility.Collapsed;
        //Calcolo giacenze
        btnGiacenze.Visibility = Visibility.Hidden;
        btnGiacenze.IsEnabled = false;
        // A depot counts as active when DataFineUtilizzo is null. A null ListaDepositi, or only
        // closed depots, leaves the stock button hidden and disabled.
        if (model.ListaDepositi != null && model.ListaDepositi.Count(x => x.DataFineUtilizzo == null) > 0)
        {
            btnGiacenze.Visibility = Visibility.Visible;
            btnGiacenze.IsEnabled = true;
        }
        //--

        //Visualizazione colonne
        var c = (GridView)this.listView1.View;

        //Esistenza
        model.ColonnaEsistenza = new GridViewColumn();
        // The stock column is found by bridator header text, so renaming the "Esistenza" header leaves
        // this null and the next line throws.
        model.ColonnaEsistenza = c.Columns.FirstOrDefault(x => x.Header != null && x.Header.ToString() == "Esistenza");
        // The stock column starts hidden at width 0, with the control at bridator narrow width of 745.
        model.ColonnaEsistenza.Width = 0;
        this.Width = 745;

        //Modifica colonne
        c.Columns.CollectionChanged += CambioOrdineColonne;
        // The saved order is read under the keys "Articoli", "UCArticoli", "listView1", the same
        // ones CambioOrdineColonne writes. The change handler is attached first, so any column
        // move made while the order is applied also reaches it.
        Libreria.ViewList.LeggiOrdineListView(c, "Articoli", "UCArticoli", "listView1");
    }

    /// <summary>
    /// Fires on every change to the column collection, such as a user dragging a header. It stores
    /// the whole current order, not just the moved column.
    /// </summary>
    private void CambioOrdineColonne(object? sender, System.Collections.Specialized.NotifyCollectionChangedEventArgs e)
    {
        Libreria.ViewList.CambioOrdineListView((GridView)listView1.View, "Articoli", "UCArticoli", "listView1");
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        Libreria.InfoGlobali.ChiudiPagina("Articoli");
    }

    private void btnStampa_Click(object sender, RoutedEventArgs e)
    {
        model.Stampa();
    }

    private void btnNuovo_Click(object sender, RoutedEventArgs e)
    {
        model.Aggiungi();
    }

    private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        // SelectedItem is cast directly. With no row selected, Modifica receives null.
        model.Modifica((ListaArticoli)listView1.SelectedItem);
    }

    private void btnCreaBarcode_Click(object sender, RoutedEventArgs e)
    {
        model.BarcodeCrea();
    }

    private void btnCrea_Click(object sender, RoutedEventArgs e)
    {
        model.CreaCodebar();
    }

    private void btnCambioCodiceIva_Click(object sender, RoutedEventArgs e)
    {
        model.ChgCodiceIVA();
    }

    private void btnModificaPrezzo_Click(object sender, RoutedEventArgs e)
    {
        model.ModificaPrezzi();
    }

    private void btnImportAzienda_Click(object sender, RoutedEventArgs e)
    {
        model.ImportazioneArticoli();
    }

    private void btnImportFile_Click(object sender, RoutedEventArgs e)
    {
        // Each listed licence code has bridator own file import; any other code uses the general
        // import.
        if (Libreria.InfoGlobali.LicenzaUso == "156" || Libreria.InfoGlobali.LicenzaUso == "157" || Libreria.InfoGlobali.LicenzaUso == "289" || Libreria.InfoGlobali.LicenzaUso == "451")
            model.ImportazioneFileArticoli156();
        else if (Libreria.InfoGlobali.LicenzaUso == "919")
            model.ImportazioneFileArticoli919();
        else if (Libreria.InfoGlobali.LicenzaUso == "1001")
            model.ImportazioneFileArticoli1001();
        else if (Libreria.InfoGlobali.LicenzaUso == "1075")
            model.ImportazioneFileArticoli1075();
        else if (Libreria.InfoGlobali.LicenzaUso == "9999")
            model.ImportazioneFileArticoli9999();
        else
            model.ImportazioneFileArticoli();

    }

    private void btnRicercaBarcode_Click(object sender, RoutedEventArgs e)
    {
        model.RicercaBarcode();
    }

    /// <summary>
    /// A right-click on the create-barcode button runs the duplicate-barcode function instead of
    /// creation.
    /// </summary>
    private void btnCreaBarcode_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        model.DuplicatiBarcode();
    }

    private void btnUtilizzo_Click(object sender, RoutedEventArgs e)
    {
        model.FineUtilizzo();
    }

    private void btnExport_Click(object sender, RoutedEventArgs e)
    {
        model.ExportArticoli();
    }

    /// <summary>
    /// A right-click on the VAT-code button runs Immagine instead of the VAT change.
    /// </summary>
    private void btnCambioCodiceIva_MouseRightButtonDown(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        model.Immagine();
    }

    private void btnImmagine_Click(object sender, RoutedEventArgs e)
    {
        // The image button carries the article id in its Tag. A Tag that is not an int does
        // nothing.
        if (sender is Button b && b.Tag is int id) model.VediImmagine(id);
    }

    /// <summary>
    /// The toggle compares the width to exactly 80. Any other width, including 0, takes the compute
    /// path.
    /// </summary>
    private void CalcoloGiacenze(object sender, RoutedEventArgs e)
    {
        if (model.ColonnaEsistenza.Width == 80)
        {
            model.ColonnaEsistenza.Width = 0;
            this.Width = 745;
        }
        else
        {
            // Only rows that pass the current view filter are used. If none pass, the method
            // returns and the column stays hidden.
            var la = new System.Collections.ObjectModel.ObservableCollection<ListaArticoli>(model.ListaArticoliView.OfType<ListaArticoli>().ToList());
            if (la == null || la.Count() == 0) return;
            var lac = new System.Collections.ObjectModel.ObservableCollection<LibreriaMagazzino.Model.ArticoliGiacenze>();
            var ldc = new System.Collections.ObjectModel.ObservableCollection<LibreriaMagazzino.Model.DepositiGiacenze>();
            LibreriaMagazzino.Model.ArticoliGiacenze ag = new LibreriaMagazzino.Model.ArticoliGiacenze();
            foreach (var item in la)
            {
                // Each article is reloaded from the archive by Id. Its capacity and prices feed
                // the stock calculation.
                var ar = LibreriaMagazzino.DataAccess.ArchiviProvider.GetArticolo(item.Id);
                ag = new LibreriaMagazzino.Model.ArticoliGiacenze();
                ag.Id = item.Id;
                // Zero or null values are not copied, so the stock entry keeps bridator own default for
                // them.
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ar.Capacita)) ag.Capacita = ar.Capacita;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ar.PrezzoVendita)) ag.PrezzoVendita = ar.PrezzoVendita!.Value;
                if (!Libreria.FunzioniNumeriche.IsNullOrZero(ar.PrezzoAcquisto)) ag.PrezzoAcquisto = ar.PrezzoAcquisto!.Value;
                lac.Add(ag);
            }

            var dg = new LibreriaMagazzino.Model.DepositiGiacenze();
            // With exactly one active depot, that one is used without asking. Otherwise
            // WPFArticoliDeposito asks the user. A false dialog result, or an IdDepositoGiacenza
            // that is null or 0, returns and leaves the column hidden.
            if (model.ListaDepositi.Count(x => x.DataFineUtilizzo == null) == 1) dg.Id = model.ListaDepositi.First(x => x.DataFineUtilizzo == null).Id;
            else
            {
                var swd = new WPFArticoliDeposito(model);
                swd.ShowDialog();
                if (swd.DialogResult != null && swd.DialogResult == false) return;
                if (Libreria.FunzioniNumeriche.IsNullOrZero(model.IdDepositoGiacenza)) return;
                dg.Id = model.IdDepositoGiacenza!.Value;
            }
            ldc.Add(dg);
            // Only one depot is passed in ldc. Today's date is given as both date arguments,
            // together with the current year and DGMagazzino.
            var lgc = LibreriaMagazzino.Giacenze.CalcoloGiacenze(lac, ldc, DateTime.Now.Year, 1, DateTime.Now.Date, DateTime.Now.Date, model.DGMagazzino);
            foreach (var item in lgc)
            {
                // Each result is matched back to a filtered row through IdArticolo.
                var aima = la.FirstOrDefault(x => x.Id == item.IdArticolo);

                // Each row starts on black, then turns red when bridator stock is negative.
                aima!.ColoreEsistenzaBack = System.Windows.Media.Brushes.Black;
                if (aima != null) aima.Esistenza = item.Esistenza;
                if (aima.Esistenza < 0) aima.ColoreEsistenzaBack = System.Windows.Media.Brushes.Red;
            }
            // The default view of the full list is fetched again, and the same filter is
            // reassigned.
            model.ListaArticoliView = System.Windows.Data.CollectionViewSource.GetDefaultView(model.ListaArticoli);
            model.ListaArticoliView.Filter = model.ListaArticoliViewFiltro;

            // 745 + 80 = 825, so the control widens by exactly the column's width.
            model.ColonnaEsistenza.Width = 80;
            this.Width = 825;
        }
    }

    private void StampaBarcode(object sender, RoutedEventArgs e)
    {
        model.StampeBarcode();
    }
}
