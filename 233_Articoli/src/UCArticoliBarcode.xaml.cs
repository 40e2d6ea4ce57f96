using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliBarcode.xaml
    /// </summary>
    public partial class UCArticoliBarcode : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        /// <summary>
        /// Parameterless constructor never calls InitializeComponent and leaves the model null, so
        /// this instance cannot be loaded as a working panel.
        /// </summary>
        public UCArticoliBarcode()
        {
        }

        public UCArticoliBarcode(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            model.swBarcode = false;
            // The model keeps a reference to this panel so it can reach bridator controls.
            model.UCAB = this;
            // Only when the item already has barcodes is the first one put into edit and bridator image
            // drawn; with none the form starts empty.
            if (model.ItemCorrente.ListaBarcode.Count() > 0)
            {
                model.ModificaBarcode(model.ItemCorrente.ListaBarcode.First());
                model.VisualizzaBarcode();
            }
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstArticoliBarcode_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The cast throws if the selected item is not an Articolibarcode; a double click with
            // nothing selected passes null to ModificaBarcode.
            Model.Articolibarcode uu = (Model.Articolibarcode)lstArticoliBarcode.SelectedItem;
            model.ModificaBarcode((Model.Articolibarcode)lstArticoliBarcode.SelectedItem);
            model.VisualizzaBarcode();
        }

        private void btnAggiungiBarcode_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiBarcode();
        }

        /// <summary>
        /// Redraws the barcode image whenever the code box loses focus, so the picture follows what
        /// was typed.
        /// </summary>
        private void txtBarcode_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.VisualizzaBarcode();
        }
    }
}
