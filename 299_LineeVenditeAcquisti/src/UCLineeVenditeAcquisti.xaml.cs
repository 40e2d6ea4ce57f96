/*
 * Code-behind for the list page: it binds to the shared view model and registers itself in it. It
 * forwards the new and edit actions to the model and the exit action to the page-closing helper.
 */
using LineeVenditeAcquisti.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace LineeVenditeAcquisti
{
    /// <summary>
    /// Logica di interazione per UCLineeVenditeAcquisti.xaml
    /// </summary>
    public partial class UCLineeVenditeAcquisti : UserControl
    {
        LineeVenditeAcquistiVVM model = null;
        public UCLineeVenditeAcquisti(LineeVenditeAcquistiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            //passa l'istanza della UCFS al VVM
            model.UCFS = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            //Uscita dalla pagina
            InfoGlobali.ChiudiPagina("LineeVenditeAcquisti");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {

            model.Aggiungi();
        }

        private void lstLnVenditaAcquisti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double click on empty space leaves SelectedItem null, so nothing opens. Otherwise
            // the model edits a clone of the selected line.
            if( lstLnVenditaAcquisti.SelectedItem==null) return;
            model.Modifica(lstLnVenditaAcquisti.SelectedItem);
        }
    }
}
