/*
 * Detail window bound to the same view-model instance that drives the main control, so it shows
 * that instance's current data and adds no logic beyond closing on OK.
 */
using System.Windows;
using System.Windows.Controls;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per WPFQuadraIvaCassaPartiteSospese.xaml
    /// </summary>
    public partial class WPFQuadraIvaCassaPartiteSospese : Window
    {
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        public WPFQuadraIvaCassaPartiteSospese() { }
        public WPFQuadraIvaCassaPartiteSospese(QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model) : base()
        {

            InitializeComponent();
            this.model = model;

            // DataContext is assigned after InitializeComponent, once the markup's elements exist.
            this.DataContext = model;

        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();

        }

    }
}
