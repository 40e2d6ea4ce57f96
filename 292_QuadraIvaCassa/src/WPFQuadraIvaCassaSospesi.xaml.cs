/*
 * Detail window that takes the shared view-model as DataContext, reading the main control's live
 * data; OK simply closes it.
 */
using System.Windows;
using System.Windows.Controls;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per WPFQuadraIvaCassaSospesi.xaml
    /// </summary>
    public partial class WPFQuadraIvaCassaSospesi : Window
    {
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        /// <summary>
        /// The parameterless constructor leaves the window without markup and without a model.
        /// </summary>
        public WPFQuadraIvaCassaSospesi() { }
        public WPFQuadraIvaCassaSospesi(QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model) : base()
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
