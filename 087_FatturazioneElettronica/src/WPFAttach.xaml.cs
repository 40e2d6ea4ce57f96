/*
 * Centered window that lists attachments from the shared model and opens one on double-click
 * through model.VisualizzaAttach.
 */
using FatturazioneElettronica.Model;
using FatturazioneElettronica.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace FatturazioneElettronica
{
    /// <summary>
    /// Interaction logic for WPFAttach.xaml
    /// </summary>
    public partial class WPFAttach : Window
    {
        private FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM model;
        public WPFAttach() {}
        public WPFAttach(FatturazioneElettronica.VVModel.FatturazioneElettronicaVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterScreen;
        }
        private void OK_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        private void LstMovimenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            ElencoAttach row = new ElencoAttach();
            // The direct cast replaces the new instance; with no selection, SelectedItem is null
            // and null is passed to VisualizzaAttach.
            row = (ElencoAttach)lstMovimenti.SelectedItem;
            model.VisualizzaAttach(row);
        }
    }
}
