/*
 * Shows the employee list bound to the shared PresenzeVVM: on load it hides the view model's
 * button panel, passes its height and focuses the employee search box, and a double click on the
 * list asks the view model to show the management page.
 */
using Presenze.VVModel;
using System.Windows.Controls;

using Libreria;
using LibreriaPaghe;
using Presenze.LibreriaPresenze;
using Presenze.Model;
using System.Windows;
using System.Windows.Input;

namespace Presenze
{
    /// <summary>
    /// Logica di interazione per UCPresenzeElencoDipendenti.xaml
    /// </summary>
    public partial class UCPresenzeElencoDipendenti : UserControl
    {
        private PresenzeVVM model = null;

        public UCPresenzeElencoDipendenti()
        {
            InitializeComponent();
        }

        public UCPresenzeElencoDipendenti(PresenzeVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }
        
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Pannello is read without a null check here, so it must be set before this control
            // loads.
            model.Pannello.Visibility = Visibility.Collapsed;
            model.AltezzaPannello = Height;

            txtDipendente.Focus();

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.VediPageUCPresenzeGestione();
        }
    }
}
