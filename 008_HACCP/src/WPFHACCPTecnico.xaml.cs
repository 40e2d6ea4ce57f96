/*
 * A dialog for choosing a technician, bound to the shared HACCPVVM model. It focuses the combo box
 * on load and closes with a true result on OK. The selection stays on the model.
 */
using Controlli;
using System.Windows;
using System.Windows.Controls;
using static Libreria.InfoGlobali;
using static Libreria.Varie;

using Label = Controlli.Label;

namespace HACCP
{
    /// <summary>
    /// Logica di interazione per WPFHACCPTecnico.xaml
    /// </summary>
    public partial class WPFHACCPTecnico : Window
    {
        private VVModel.HACCPVVM model = null;
        public WPFHACCPTecnico()
        {
        }

        public WPFHACCPTecnico(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Keyboard input goes straight to the technician combo box.
            cmbTecnico.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
