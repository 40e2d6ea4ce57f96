/*
 * Code-behind for the SR41 list control. On load it focuses the authorization-number box, and its
 * buttons forward the Excel, text and SR41 actions to the view model. A double-click on a row
 * makes that row the current SR41 entry before asking the model to edit it.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using AutorizzazioniCIG.Model;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGSR41 : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIGSR41()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGSR41(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        #endregion

        #region EVENTI

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtNumeroAutorizzazione.Focus();
        }

        #endregion

        private void FileExcel_Click(object sender, RoutedEventArgs e)
        {
            model.FileExcelSR41();
        }

        private void FileTxt_Click(object sender, RoutedEventArgs e)
        {
            model.FileTxtSR41();
        }

        private void CheckBox_LostFocus(object sender, RoutedEventArgs e)
        {
        }

        private void checkBox1_Click(object sender, RoutedEventArgs e)
        {
        }

        private void SR41_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneSR41();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // With nothing selected the handler stops, so VariaSR41 is not reached from here
            // without a selection.
            if (listView1 is null || listView1.SelectedItem is null)
                return;

            // The as-cast yields null if the selected item is not an Autorizzazionicigsr41, and
            // that null is then assigned before VariaSR41 runs.
            model.SR41Corrente = listView1.SelectedItem as Autorizzazionicigsr41;

            model.VariaSR41();
        }
    }
}
