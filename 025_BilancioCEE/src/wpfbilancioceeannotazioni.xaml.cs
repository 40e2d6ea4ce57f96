/*
 * Window for annotations, bound to the shared BilancioCEEVVM so values move through its bindings.
 * OK only closes it, and only the model constructor builds its controls.
 */
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class WPFBilancioCEEAnnotazioni : Window
    {
        private BilancioCEEVVM model = null;
        public WPFBilancioCEEAnnotazioni()
        {
        }

        public WPFBilancioCEEAnnotazioni(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void btnOk_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
