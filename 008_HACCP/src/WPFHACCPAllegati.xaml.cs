/*
 * A dialog that lists a model's attached documents and forwards open, add and delete actions to
 * the shared HACCPVVM. The list and its contents come from the model through bindings. Deleting
 * reads the record id from the Tag of the clicked button, and OK closes the dialog with a true
 * result.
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
    /// Logica di interazione per WPFHACCPAllegati.xaml
    /// </summary>
    public partial class WPFHACCPAllegati : Window
    {
        private VVModel.HACCPVVM model = null;
        /// <summary>
        /// Unlike the sibling screens, it builds the visual tree, but model stays null.
        /// </summary>
        public WPFHACCPAllegati()
        {
            InitializeComponent();
        }

        public WPFHACCPAllegati(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        #region BARRA OPERATIVA

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            // Makes ShowDialog return true to the caller; setting it is only allowed while the
            // window is shown as a dialog.
            this.DialogResult = true;
            this.Close();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click with no selection does nothing.
            if (listView1.SelectedItem == null) return;
            // "as" yields null for an item that is not Documentiallegati, and that null is still
            // passed on.
            Model.Documentiallegati d = listView1.SelectedItem as Model.Documentiallegati;
            model.VisualizzaAllegato(d);
        }

        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiAllegato();
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            // "as" gives null for any sender that is not this Button type, and then nothing is
            // deleted.
            System.Windows.Controls.Button bt = sender as System.Windows.Controls.Button;
            if (bt != null)
            {
                // If the Tag is not an int, iD is null and null is passed to CancellaAllegato.
                int? iD = bt.Tag as int?;
                model.CancellaAllegato(iD);
            }
        }

        #endregion



    }
}
