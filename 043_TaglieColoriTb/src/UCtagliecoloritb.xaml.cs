/*
 * Main list screen for the entries of one table type. It takes the shared view-model, makes it the
 * DataContext and passes every user action on to it. New and double-click open the management
 * screen through Aggiungi or Modifica, and the exit button closes the page registered as
 * "TaglieColoriTb".
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using TaglieColoriTb.Model;

namespace TaglieColoriTb
{
    /// <summary>
    /// Logica di interazione per UCtagliecoloritb.xaml
    /// </summary>
    public partial class UCTaglieColoriTb : UserControl
    {
        VVModel.TaglieColoriTbVVM model = null;

        #region " Controlli "

        public UCTaglieColoriTb(VVModel.TaglieColoriTbVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }


        #endregion

        #region " Eventi "

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("TaglieColoriTb");
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null)
                return;
            // The selected entry object itself is handed to Modifica, so the management screen
            // edits the same instance shown in this list.
            model.Modifica(listView1.SelectedItem as Model.TaglieColoriTb);
        }

        #endregion

        /// <summary>
        /// Reloads ListaTaglieColoriTb from the provider for the view-model's current type.
        /// </summary>
        private void cmbTipitagliecoloritb_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.GetTaglieColoriTb();
        }
    }
}
