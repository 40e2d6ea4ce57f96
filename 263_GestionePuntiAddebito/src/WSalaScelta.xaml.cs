/*
 * Dialog for choosing a room, bound to the shared GestionePuntiAddebitoVVM so that the selection
 * is stored in the model directly. OK closes without setting DialogResult, so ShowDialog returns
 * false and the caller reads the choice from the model.
 */
using System.Windows;
using System.Windows.Controls;
using GestionePuntiAddebito.Model;
using GestionePuntiAddebito.DataAccess;
using Libreria;
using Libreria.Model;
using Controlli;
using GestionePuntiAddebito.View.UserControls;
using GestionePuntiAddebito.VVModel;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Interaction logic for WSalaScelta.xaml
    /// </summary>
    public partial class WSalaScelta : Window
    {
        private GestionePuntiAddebitoVVM model;
        public WSalaScelta(GestionePuntiAddebitoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
