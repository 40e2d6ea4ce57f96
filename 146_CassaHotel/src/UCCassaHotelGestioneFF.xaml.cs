/*
 * Code-behind for the cash view where an invoice's client is chosen and the document is saved,
 * printed, cleared or imported. Each handler forwards to the shared CassaHotelVVM that is also the
 * view's DataContext. Saving first builds or reuses one open item (Partite) carrying the client
 * and the document total, and only then asks the model to recompute cash and save. Adding a client
 * runs a separate registry dialog, then inserts a converted Clifor into the sorted client list and
 * selects it.
 */
using Controlli;
using CassaHotel.VVModel;
using CassaHotel.Model;
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Collections.ObjectModel;
using Libreria;
using GestioneAnagrafica.Model;

namespace CassaHotel
{
    /// <summary>
    /// Logica di interazione per UCCassaHotelGestioneFF.xaml
    /// </summary>
    public partial class UCCassaHotelGestioneFF : UserControl
    {
        public UCCassaHotelGestioneFF()
        {
            InitializeComponent();
        }
        /// <summary>
        /// Set only by the constructor that takes a view model; with the parameterless constructor
        /// it stays null, and every handler below dereferences it.
        /// </summary>
        CassaHotelVVM model = null;

        public UCCassaHotelGestioneFF(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            // Setting the DataContext lets the XAML bindings resolve against the same view model
            // that the handlers call.
            this.DataContext = model;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            cboClifor.Focus();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // Without a selected client the save does nothing at all.
            if (model.CliforCorrente == null) return;


            // Only the first open item is used. If the list is empty, a new Partite is created and
            // added. If it holds, say, two items, only the first is overwritten with the client
            // and total.
            if (model.CassaCorrente.ListaSospesi.Count() == 0)
            {
                model.SospesoCorrente = new Partite();
                model.CassaCorrente.ListaSospesi.Add(model.SospesoCorrente);
            }
            else model.SospesoCorrente = model.CassaCorrente.ListaSospesi.First();
            model.SospesoCorrente.Clifor = model.CliforCorrente;
            model.SospesoCorrente.IdClifor = model.CliforCorrente.Id;
            // The open item's amount is the whole document total.
            model.SospesoCorrente.Importo = model.CassaCorrente.TotaleDocumento.ToDecimal();

            model.CassaCorrente.IdCliente = model.CliforCorrente.Id;

  

            // Runs after the open item and the client id are set, and before Aggiorna.
            model.AggiornaContante();


            model.Aggiorna();

            
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        /// <summary>
        /// A right click prints through StampaFinestra instead of Stampa.
        /// </summary>
        private void btnStampa_MouseRightButtonDown(object sender, MouseButtonEventArgs e)
        {
            model.StampaFinestra();
        }

        private void TextBox_LostFocus(object sender, RoutedEventArgs e)
        {
            // Leaving the field copies TotaleDocumento over TotaleComplessivo before the cash
            // figure is recomputed.
            model.CassaCorrente.TotaleComplessivo = model.CassaCorrente.TotaleDocumento;
            model.AggiornaContante();
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.Cancella();
        }

        private void cboClifor_AggiungiClickedEvent(object sender, EventArgs e)
        {
            GestioneAnagrafica.WPFNuovaAnagrafica mWPF = new GestioneAnagrafica.WPFNuovaAnagrafica();
            mWPF.TipoClifor = 0;
            mWPF.swClifor = true;
            mWPF.ShowDialog();
            // Only an explicit false result cancels. Otherwise the new registry record is added to
            // ListaAnagraficaTutte.
            if (mWPF.DialogResult == false) return;
            model.ListaAnagraficaTutte.Add(mWPF.AnagraficaCorrente);


            Clifor nuovoClifor = new Clifor();

            // The dialog returns a ClientiFornitori; bridator properties are copied into a Clifor, and
            // the name is taken from the registry record.
            Libreria.GestioneDB.CopiaProprieta<ClientiFornitori, Clifor>(mWPF.CliforCorrente,nuovoClifor);

            nuovoClifor.RagionprineVane = mWPF.AnagraficaCorrente.RagionprineVane;
            
            model.ListaCliforCompleta.Add(nuovoClifor);
            // Sorting by RagionprineVane builds a new ObservableCollection, so the combo is
            // pointed explicitly at that new object on the next line.
            model.ListaCliforCompleta = new ObservableCollection<Clifor>(model.ListaCliforCompleta.OrderBy(o => o.RagionprineVane));

            cboClifor.ItemsSource = model.ListaCliforCompleta;

            // Selects the client just created, so a following save uses it.
            model.CliforCorrente = nuovoClifor;
        }

        private void btnImporta_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaFE();
        }

        private void btnImportaxml_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaXml();
        }
    }
}
