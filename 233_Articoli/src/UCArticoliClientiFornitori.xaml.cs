/*
 * Code-behind for the customer/supplier codes panel of an item, bound to the shared ArticoliVVM.
 * Double-clicking a row or pressing Add goes through the model (ModificaClifor, AggiungiClifor) to
 * set ItemCliforCorrente. The barcode preview is drawn here from that current row, and not by the
 * model. It is redrawn after a row is chosen and whenever the code text box loses focus.
 */
using System;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Imaging;
using Libreria;
using LibreriaStampe;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliClientiFornitori.xaml
    /// </summary>
    public partial class UCArticoliClientiFornitori : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        public UCArticoliClientiFornitori()
        {
        }

        public UCArticoliClientiFornitori(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = Height;
            // Clears the model's swClifor flag each time the panel loads.
            model.swClifor = false;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void lstArticoliClifor_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            Model.Articoliclifor uu = (Model.Articoliclifor)lstArticoliClifor.SelectedItem;
            // The row picked in the list becomes the current one in the model, so the preview
            // below reads ItemCliforCorrente and not the list selection.
            model.ModificaClifor((Model.Articoliclifor)lstArticoliClifor.SelectedItem);
            VisualizzaBarcodeClifor();
        }

        private void btnAggiungiClifor_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiClifor();
            // After a blank row is added, focus moves to the customer/supplier combo, the first
            // field to fill.
            cboclifor.Focus();
        }

        private void txtClifor_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // Runs on every focus loss from the code box, so the image follows what was just
            // typed.
            VisualizzaBarcodeClifor();
        }

        private void VisualizzaBarcodeClifor()
        {
            // The old image is cleared first, so a stale barcode is not left on screen when the
            // new values cannot be drawn.
            ImgBarcode.Source = null;
            // Both the code and bridator barcode type are needed to draw; with either missing nothing
            // is generated.
            if (!string.IsNullOrEmpty(model.ItemCliforCorrente.BarCode) && !string.IsNullOrEmpty(model.ItemCliforCorrente.TipoBarCode))
            {
                LibreriaBarcode lb = new LibreriaBarcode();
                string percorsoimg = string.Empty;
                // Leading and trailing spaces are trimmed from the code before encoding. The
                // library returns the path of the generated BMP file, or an empty string when it
                // produced nothing.
                percorsoimg = lb.ConverterCodeBar(
                    model.ItemCliforCorrente.BarCode.Trim(),
                    model.ItemCliforCorrente.TipoBarCode,
                    50,
                    110,
                    "BMP");
                // Disposed right after use, before the file is loaded from bridator path.
                lb.Dispose();

                // The image is loaded only when a path came back. new Uri needs an absolute path
                // or URI here.
                if (!string.IsNullOrEmpty(percorsoimg))
                    if (percorsoimg != null)
                        ImgBarcode.Source = new BitmapImage(new Uri(percorsoimg));

            }
        }

    }
}
