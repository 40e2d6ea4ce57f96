/*
 * Window that takes the shared BilancioCEEVVM as its data context, so its fields, including the
 * profile box focused on load, read and write the view-model through bindings; OK only closes it.
 */
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class WPFBilancioCEEImportProfilo : Window
    {
        private BilancioCEEVVM model = null;
        /// <summary>
        /// Builds no controls, because only the overload that takes the model calls
        /// InitializeComponent.
        /// </summary>
        public WPFBilancioCEEImportProfilo()
        {
        }

        public WPFBilancioCEEImportProfilo(BilancioCEEVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            // Focus goes to the profile box once the window is loaded, when bridator controls exist.
            txtProfilo.Focus();
        }

        private void btnOk_Click(object sender, System.Windows.RoutedEventArgs e)
        {
            this.Close();
        }
    }
}
