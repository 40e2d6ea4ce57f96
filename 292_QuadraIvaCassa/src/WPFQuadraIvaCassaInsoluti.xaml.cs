using System.Windows;
using System.Windows.Controls;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per WPFQuadraIvaCassaInsoluti.xaml
    /// </summary>
    public partial class WPFQuadraIvaCassaInsoluti : Window
    {
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        /// <summary>
        /// Without InitializeComponent this parameterless constructor loads no XAML, so the model
        /// overload is required.
        /// </summary>
        public WPFQuadraIvaCassaInsoluti() { }
        /// <summary>
        /// Binds to the same view-model as the main control, so the figures shown are bridator live
        /// values.
        /// </summary>
        public WPFQuadraIvaCassaInsoluti(QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model) : base()
        {

            InitializeComponent();
            this.model = model;

            this.DataContext = model;

        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.Close();

        }

    }
}
