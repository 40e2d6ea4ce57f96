/*
 * Binds the view model as DataContext and loads its data at construction. The RicaricaDati and
 * Esci handlers rerun the load or close the page through the view model.
 */
using Enpals.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Enpals
{
    public partial class UCEnpals : UserControl
    {
        EnpalsVVM model = null;
        public UCEnpals(EnpalsVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
            model.CaricaDati();
        }
        private void RicaricaDati(object sender, SelectionChangedEventArgs e)
        {
            model.CaricaDati();
        }

        private void Esci(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }


    }
}
