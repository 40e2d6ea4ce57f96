/*
 * A user control that binds to the view model it is given and forwards its buttons to that model's
 * print, department-print and Excel methods, while the exit button closes the page by its name. On
 * load it hides the Excel button and the cbScorporo control unless debug mode is on or the licence
 * matches that control's value.
 */
using Libreria;
using RiassuntoGiornaliero.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RiassuntoGiornaliero
{
    public partial class UCRiassuntoGiornaliero : UserControl
    {
        private RiassuntoGiornalieroVVM model = null;

        public UCRiassuntoGiornaliero()
        {
            this.InitializeComponent();
        }

        public UCRiassuntoGiornaliero(RiassuntoGiornalieroVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            // Setting DataContext lets the XAML bindings resolve against the shared model.
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("RiassuntoGiornaliero");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaRiassunto();
        }

        private void btnReparti_Click(object sender, RoutedEventArgs e)
        {
            model.StampaReparti();
        }

        private void btnExcel_Click(object sender, RoutedEventArgs e)
        {
            model.FileExcelBratevex();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The two checks are independent, so each control keeps its own licence condition.
            if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "758")
                this.btnExcel.Visibility = System.Windows.Visibility.Collapsed;

            if (!InfoGlobali.ModalitaDebug && InfoGlobali.LicenzaUso != "1023")
                this.cbScorporo.Visibility = System.Windows.Visibility.Collapsed;
        }

    }
}
