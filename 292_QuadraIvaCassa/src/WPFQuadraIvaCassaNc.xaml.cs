/*
 * Detail window opened over the shared view-model; with the model as DataContext, its bindings
 * show the values the model currently holds.
 */
using System.Windows;
using System.Windows.Controls;

namespace QuadraIvaCassa
{
    /// <summary>
    /// Logica di interazione per WPFQuadraIvaCassaNc.xaml
    /// </summary>
    public partial class WPFQuadraIvaCassaNc : Window
    {
        QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model = null;
        public WPFQuadraIvaCassaNc() { }
        public WPFQuadraIvaCassaNc(QuadraIvaCassa.VVModel.QuadraIvaCassaVVM model) : base()
        {

            InitializeComponent();
            this.model = model;

            this.DataContext = model;

        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // Closing changes nothing in the shared model, whose values stay available to the main
            // control.
            this.Close();

        }

    }
}
