/*
 * Detail window whose bindings read the shared view-model directly; it holds nothing else, and the
 * OK button only closes it.
 */
using System.Windows;
using System.Windows.Controls;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per WPFQuadraIvaCassaFtSospesi.xaml
    /// </summary>
    public partial class WPFQuadraIvaCassaFtSospesi : Window
    {
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        /// <summary>
        /// Used without a model, this constructor skips InitializeComponent, so no markup is
        /// loaded.
        /// </summary>
        public WPFQuadraIvaCassaFtSospesi() { }
        public WPFQuadraIvaCassaFtSospesi(QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model) : base()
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
