/*
 * Selection screen over the shared view model's ContiDifferitiCorrente.ListaConti. The tick boxes
 * are set by select all, deselect all or the package and period filter, and confirm hands the
 * ticked accounts to ConfermaSelezioneFD. Exit returns through the model's control stack. The
 * print, Jet2 and TUI buttons call the model's own output methods, and the Jet2 and TUI buttons
 * appear only when the current agency qualifies, as checked on each selection change.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using CassaHotel.Model;
using CassaHotel.Stampe;
using CassaHotel.VVModel;
using Libreria;
using LibreriaHotel.HotelFD;

namespace CassaHotel
{
    /// <summary>
    /// Interaction logic for UCCassaHotelFiltroFD.xaml
    /// </summary>
    public partial class UCCassaHotelFiltroFD : UserControl
    {
        private CassaHotelVVM model = null;

        public UCCassaHotelFiltroFD()
        {
            InitializeComponent();
        }

        public UCCassaHotelFiltroFD(CassaHotelVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoPage.EsciPage(model.ListaUC);
        }

        private void btnConferma_Click(object sender, RoutedEventArgs e)
        {
            // Confirm does nothing while no account is ticked.
            if (model.ContiDifferitiCorrente == null || model.ContiDifferitiCorrente.ListaConti.Count(x => x.Selezione) == 0)
            {
                return;
            }
            model.ConfermaSelezioneFD();
        }

        private void SelezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente != null)
            {
                foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti)
                {
                    conto.Selezione = true;
                }
            }
        }

        private void DeselezionaTutto(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente != null)
            {
                foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti)
                {
                    conto.Selezione = false;
                }
            }
        }

        private void btnPackage_Click(object sender, RoutedEventArgs e)
        {
            if (model.ContiDifferitiCorrente == null || model.ContiDifferitiCorrente.ListaConti == null)
            {
                return;
            }
            // Recomputes every account's tick from scratch. An account is ticked when its
            // PackageNumber matches PackageNumberFiltro ignoring case, or when its document date
            // falls in AnnoFD and MeseFD, and either test alone is enough. For example, a filter
            // of "ab12" ticks an account numbered "AB12", and MeseFD 3 also ticks every March
            // document of year AnnoFD.
            foreach (ContoDifferito conto in model.ContiDifferitiCorrente.ListaConti)
            {
                conto.Selezione = false;
                if (!string.IsNullOrEmpty(model.PackageNumberFiltro) && !string.IsNullOrEmpty(conto.PackageNumber) && conto.PackageNumber.ToLower() == model.PackageNumberFiltro.ToLower())
                {
                    conto.Selezione = true;
                }
                // The period test runs only when both year and month are set and nonzero, so a
                // year on its own ticks nothing.
                if (!FunzioniNumeriche.IsNullOrZero(model.AnnoFD) && !FunzioniNumeriche.IsNullOrZero(model.MeseFD))
                {
                    if (conto.Conto.DataDocumento.Year == model.AnnoFD && conto.Conto.DataDocumento.Month == model.MeseFD)
                    {
                        conto.Selezione = true;
                    }
                }
            }
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // Printing is skipped only when there is no current set; an empty list is still passed
            // on.
            if (model.ContiDifferitiCorrente == null)
            {
                return;
            }
            model.FDStampaListaConti();
        }

        private void btnJet2_Click(object sender, RoutedEventArgs e)
        {
            model.FileExcelJet2();
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Both buttons are hidden first, so they stay hidden for any selection that fails the
            // tests below, including one with no agency.
            btnJet2.Visibility = Visibility.Collapsed;
            btnTUI.Visibility = Visibility.Collapsed;
            if (model.ContiDifferitiCorrente == null || model.ContiDifferitiCorrente.Agenzia == null)
            {
                return;
            }
            // Shows Jet2 only when the agency has Jet2 invoicing enabled and bridator invoice type is
            // not EF.
            if (model.ContiDifferitiCorrente.Agenzia.htlswInvoiceJet2 == true && model.ContiDifferitiCorrente.Agenzia.htlTipoInvoiceJet2 != "EF")
            {
                btnJet2.Visibility = Visibility.Visible;
            }
            // TUI is offered only under licence code "92" and only when the agency has a non-empty
            // accommodation code.
            if (InfoGlobali.LicenzaUso == "92" && !string.IsNullOrEmpty(model.ContiDifferitiCorrente.Agenzia.htlAccomodationCode))
            {
                btnTUI.Visibility = Visibility.Visible;
            }
        }

        private void btnTUI_Click(object sender, RoutedEventArgs e)
        {
            model.InvoicesTUI();
        }
    }
}
