/*
 * Code-behind for the company view. It binds to the shared SianVVM it is given, registers itself
 * on it as UCSA, and passes the refresh button and list double-clicks on to the model, which does
 * the work. The exit button closes the page registered as "Sian".
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using LibreriaMagazzino;
using LibreriaMagazzino.Model;
using Sian.VVModel;
using Sian.Model;

namespace Sian
{
    /// <summary>
    /// Logica di interazione per UCSianAzienda.xaml
    /// </summary>
    public partial class UCSianAzienda : UserControl
    {
        private SianVVM model = null;

        public UCSianAzienda()
        {
        }

        public UCSianAzienda(SianVVM model)
            : this()
        {
            // The XAML is loaded only here, so lstSedi and the other controls exist only when this
            // overload is used.
            InitializeComponent();

            this.model = model;
            this.DataContext = this.model;
            this.model.UCSA = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("Sian");
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            this.model.AggiornaSede();
        }

        private void lstSedi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // When no row is selected, SelectedItem is null and the cast passes null on.
            this.model.ModificaSede((Sian.Model.Aziendesedi)this.lstSedi.SelectedItem);
        }
    }
}
