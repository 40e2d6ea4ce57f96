/*
 * A dialog for choosing a period, with the input fields bound to the shared HACCPVVM model. The
 * values stay on the model, and OK only closes the dialog with a true result.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;

using Microsoft.EntityFrameworkCore;

using static Libreria.InfoGlobali;
using static Libreria.Varie;

using Controlli;
using Main;
using LibreriaMagazzino;
using Frames = Controlli.Frame;
using Label = Controlli.Label;
using ListBox = Controlli.ListBox;
using Button = Controlli.Button;
using CheckBox = Controlli.CheckBox;
using Image = System.Windows.Controls.Image;
using TextBox = Controlli.TextBox;




namespace HACCP
{
    /// <summary>
    /// Logica di interazione per WPFHACCPPeriodo.xaml
    /// </summary>
    public partial class WPFHACCPPeriodo : Window
    {
        private VVModel.HACCPVVM model = null;

        /// <summary>
        /// Calls no InitializeComponent, so only the model constructor gives a usable window.
        /// </summary>
        public WPFHACCPPeriodo()
        {
        }

        public WPFHACCPPeriodo(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            // The chosen values are written to the model through bindings, not returned by the
            // window.
            this.DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            // ShowDialog returns true. Closing the window any other way gives a result that is not
            // true.
            this.DialogResult = true;
            this.Close();
        }
    }
}
