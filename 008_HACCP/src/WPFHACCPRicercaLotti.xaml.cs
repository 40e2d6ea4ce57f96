/*
 * A batch lookup dialog that binds to the shared HACCPVVM model. A double-click stores the
 * selected batch string in the model's LottoAbbattimento and closes. Exit closes without changing
 * that property, so callers read the result from the model.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;

using Microsoft.EntityFrameworkCore;

using static Libreria.InfoGlobali;
using static Libreria.Varie;

using Controlli;
using Main;
using LibreriaMagazzino;
using Frames = Controlli.Frame;
using Label = Controlli.Label;
using ListBox = Controlli.ListBox;
using Button = Controlli.Button;
using CheckBox = Controlli.CheckBox;
using Image = System.Windows.Controls.Image;
using TextBox = Controlli.TextBox;




namespace HACCP
{
    /// <summary>
    /// Logica di interazione per WPFHACCPRicercaLotti.xaml
    /// </summary>
    public partial class WPFHACCPRicercaLotti : Window
    {
        private VVModel.HACCPVVM model = null;
        public WPFHACCPRicercaLotti()
        {
        }

        public WPFHACCPRicercaLotti(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Hides Window.ShowDialog and discards bridator result, so callers get no bool; the chosen
        /// batch is read from the model instead.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // LottoAbbattimento keeps whatever value it had before the dialog opened.
            this.Close();
        }

        private void ListView_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A direct string cast: with no selection, null is stored, and an item that is not a
            // string throws before the close.
            this.model.LottoAbbattimento = (string)lstLotti.SelectedItem;
            this.Close();
        }
    }
}
