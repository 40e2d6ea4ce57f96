/*
 * A WPF user control for the floor report, bound to a shared HouseKeepingVVM. Loading, printing,
 * the governess print, Excel export and reorganising are all passed to the view model.
 * Double-clicking a room makes it ItemCorrente, which the management control then edits. Sector
 * checkboxes choose what is printed, and leaving the date or calculation-type fields recomputes
 * swCalcolo.
 */
using Controlli;
using HouseKeeping.Context;
using HouseKeeping.Model;
using HouseKeeping.Repository;
using Libreria;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Documenti;
using Main;
using NotoPreNo.Utility;
using NotoPreNo.Model;
using NotoPreNo.VVModel;


using HouseKeeping.Utility;
using NotoPreNo.Interfacce;
using HouseKeeping.VVModel;

namespace HouseKeeping
{
    /// <summary>
    /// Logica di interazione per UCHouseKeepingRapportoPiani.xaml
    /// </summary>
    public partial class UCHouseKeepingRapportoPiani : UserControl
    {
        HouseKeepingVVM model = null;

        public UCHouseKeepingRapportoPiani()
        {
            InitializeComponent();
        }

        public UCHouseKeepingRapportoPiani(HouseKeepingVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageInterna();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRapportoPiani();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // An empty selection does nothing, so ItemCorrente keeps its earlier value.
            if (listView1.SelectedItem == null) return;

            // The management control's handlers read and change ItemCorrente, so it must point at
            // the chosen room before that page opens.
            model.ItemCorrente = listView1.SelectedItem as Model.Housekeeping;
            model.GestioneRapportoPiani();
        }

        private void btnCarica_Click(object sender, RoutedEventArgs e)
        {
            model.Carica();
        }

        private void btnGovernante_Click(object sender, RoutedEventArgs e)
        {
            model.StampaGovernante();
        }

        /// <summary>
        /// Checking and unchecking both go to the same method, so the "all" sector passes on both
        /// states.
        /// </summary>
        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            CambiaListaSettori(sender);
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            CambiaListaSettori(sender);
        }

        /// <summary>
        /// The sector with Id 0 acts as "all": checking or unchecking it copies bridator state to every
        /// other sector. Other sectors change only themselves.
        /// </summary>
        private void CambiaListaSettori(object sender)
        {
            System.Windows.Controls.CheckBox cb = sender as System.Windows.Controls.CheckBox;
            Housekeepingtabelle item = cb.DataContext as Housekeepingtabelle;

            // A checkbox whose DataContext is not a sector row is ignored.
            if (item == null) return;
            if(item.Id == 0)
            {
                // For example, checking sector 0 sets every other sector to selected; unchecking
                // one of them afterwards leaves sector 0 checked.
                foreach (Housekeepingtabelle x in model.ListaSettoriStampa.Where(x => x.Id != 0))
                    x.SelezioneStampa = item.SelezioneStampa;
            }
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The Excel button appears only for that licence code or in debug mode; otherwise it
            // keeps its XAML visibility.
            if (InfoGlobali.LicenzaUso == "84" || InfoGlobali.ModalitaDebug)
                btnExcel.Visibility = Visibility.Visible;

            // Linen columns are added to listView1 only when preparation-room printing is on.
            if (model.swStampaPreparazioneCamere)
            {
                model.AggiornaColonneBiancheria(listView1);
            }
        }

        private void DataFiltro_LostFocus(object sender, RoutedEventArgs e)
        {
            ControlloCalcolo();
        }

        private void ControlloCalcolo()
        {
            // The calculation is allowed unless the filter date falls before the working date:
            // with a working date of the 10th, a filter of the 9th gives false, and a filter of
            // the 10th gives true.
            model.swCalcolo = true;
            if (model.DataFiltro < model.DatiGeneraliHotel.DataLavoro) model.swCalcolo = false;
        }

        private void TipoCalcolo_LostFocus(object sender, RoutedEventArgs e)
        {
            ControlloCalcolo();

            // The market filter changes only under that licence code. It is shown for calculation
            // code "R" and hidden for any other code.
            if (InfoGlobali.LicenzaUso == "84")
            {
                if (model.TipoCalcolo.Codice == "R")
                {
                    lblMercati.Visibility = Visibility.Visible;
                    cmbMercatiStampa.Visibility = Visibility.Visible;
                }
                else
                {
                    lblMercati.Visibility = Visibility.Collapsed;
                    cmbMercatiStampa.Visibility = Visibility.Collapsed;
                }
            }
        }

        private void btnExcel_Click(object sender, RoutedEventArgs e)
        {
            model.FileExcel();
        }

        private void btnRiorganizza_Click(object sender, RoutedEventArgs e)
        {
            model.Riorganizza();
        }
    }
}
