/*
 * Window that shows the shared BilancioCEEVVM through its bindings and has only an OK button,
 * which closes it; use the model constructor, because the empty one builds no controls.
 */
using BilancioCEE.VVModel;
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;

namespace BilancioCEE
{
    public partial class WPFBilancioCEEListaConti : Window
    {
        private BilancioCEEVVM model = null;
        public WPFBilancioCEEListaConti()
        {
        }

        public WPFBilancioCEEListaConti(BilancioCEEVVM model)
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
