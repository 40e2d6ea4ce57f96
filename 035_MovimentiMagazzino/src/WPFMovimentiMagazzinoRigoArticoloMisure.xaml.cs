/*
 * Dialog for entering the measures of the current article row. On load it finds the unit of
 * measure whose Id matches the current article's IdUnitaMisura. It then shows one, two or three
 * measure fields according to that unit's NumeroMisure, and closes on OK.
 */
using System.Windows;
using System.Windows.Controls;
using MovimentiMagazzino.VVModel;
using Libreria;
using System.Linq;

namespace MovimentiMagazzino
{
    public partial class WPFMovimentiMagazzinoRigoArticoloMisure : Window
    {
        private MovimentiMagazzinoVVM model = null;

        public WPFMovimentiMagazzinoRigoArticoloMisure()
        {

        }

        public WPFMovimentiMagazzinoRigoArticoloMisure(MovimentiMagazzinoVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            // The caller's model instance is shared, not copied, and btnOk copies nothing back, so
            // whatever this window produces is found only in that model.
            this.DataContext = model;

        }

        #region Eventi

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.lblMisura01.Content = model.ListaUnitaMisure.FirstOrDefault(x => x.Id == model.ItemArticoloCorrente.IdUnitaMisura).DescrizioneMisura01;
            // With NumeroMisure 1, the second and third label and box are hidden. With 2, the
            // second label gets its caption and the third pair is hidden. With 3, all three are
            // captioned. Any other value leaves every field visible with its markup captions.
            switch (model.ListaUnitaMisure.FirstOrDefault(x => x.Id == model.ItemArticoloCorrente.IdUnitaMisura).NumeroMisure)
            {
                case 1:
                    this.lblMisura02.Visibility = System.Windows.Visibility.Hidden;
                    this.txtMisura02.Visibility = System.Windows.Visibility.Hidden;
                    this.lblMisura03.Visibility = System.Windows.Visibility.Hidden;
                    this.txtMisura03.Visibility = System.Windows.Visibility.Hidden;
                    break;
                case 2:
                    this.lblMisura02.Content = model.ListaUnitaMisure.FirstOrDefault(x => x.Id == model.ItemArticoloCorrente.IdUnitaMisura).DescrizioneMisura02;
                    this.lblMisura03.Visibility = System.Windows.Visibility.Hidden;
                    this.txtMisura03.Visibility = System.Windows.Visibility.Hidden;
                    break;
                case 3:
                    this.lblMisura02.Content = model.ListaUnitaMisure.FirstOrDefault(x => x.Id == model.ItemArticoloCorrente.IdUnitaMisura).DescrizioneMisura02;
                    this.lblMisura03.Content = model.ListaUnitaMisure.FirstOrDefault(x => x.Id == model.ItemArticoloCorrente.IdUnitaMisura).DescrizioneMisura03;
                    break;
            }

            // The quantity box takes bridator decimals from the warehouse setting, overriding the 3 set
            // in the markup; a null setting throws here.
            this.txtQuantita.CifreDecimali = (int)model.DGMagazzino.CifreDecimaliQuantita.Value;

            // Focus goes to the first measure box, which is shown for every NumeroMisure value.
            this.txtMisura01.Focus();
        }

        /// <summary>
        /// DialogResult is never set here, so ShowDialog returns false to the caller even on OK.
        /// </summary>
        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
        }

        #endregion

    }
}
