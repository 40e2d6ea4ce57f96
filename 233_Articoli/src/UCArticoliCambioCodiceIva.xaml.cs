/*
 * Code-behind for the VAT-code change panel, bound to the shared ArticoliVVM. Loading it focuses
 * the old-code combo, and the button hands all of the change to the model's CambioCodiceIva.
 */
using System.Windows;
using System.Windows.Controls;

namespace Articoli
{
    /// <summary>
    /// Logica di interazione per UCArticoliCambioCodiceIva.xaml
    /// </summary>
    public partial class UCArticoliCambioCodiceIva : UserControl
    {
        private VVModel.ArticoliVVM model = null;

        public UCArticoliCambioCodiceIva(VVModel.ArticoliVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // Focus starts on the old VAT code so the user can pick the code to replace without
            // clicking.
            cboVecchioCodiciiva.Focus();
        }

        private void btnCambioCodiceIva_Click(object sender, RoutedEventArgs e)
        {
            model.CambioCodiceIva();
        }

    }
}
