/*
 * Shows the closing page bound to the view model passed in, so XAML bindings resolve against that
 * shared model. The cancel button only forwards to its CancellaChiusuraApertura.
 */
using System.Windows;
using System.Windows.Controls;

namespace ChiusuraEsercizio.VVModel
{
    /// <summary>
    /// Logica di interazione per UCChiusuraEsercizio.xaml
    /// </summary>
    public partial class UCChiusuraEsercizio : UserControl
    {
        private ChiusuraEsercizioVVM model = null;
        public UCChiusuraEsercizio(ChiusuraEsercizioVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            model.CancellaChiusuraApertura();
        }
    }
}
