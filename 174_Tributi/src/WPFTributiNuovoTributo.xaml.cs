using System.Windows;
using System.Windows.Controls;
using Tributi.VVModel;

namespace Tributi
{
    /// <summary>
    /// A new payment entered from another screen (the delegations'): the view model's ItemCorrente
    /// with the input area of its type, as on the edit page. It closes with true only on OK; the
    /// caller then saves it.
    /// </summary>
    public partial class WPFTributiNuovoTributo : Window
    {
        TributiVVM model = null;

        public WPFTributiNuovoTributo(TributiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            model.VediControlloTipo(CanvasTipo);
        }

        private void cmbTipo_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            model.VediControlloTipo(CanvasTipo);
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
