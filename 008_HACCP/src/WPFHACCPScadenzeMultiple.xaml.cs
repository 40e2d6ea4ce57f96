/*
 * A dialog for entering several expiries at once, bound to the shared HACCPVVM model. Its lookup
 * Cra gets the model's Cra as its own data context and has focus when the window loads. OK closes
 * with a true result.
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
    /// Logica di interazione per WPFHACCPScadenzeMultiple.xaml
    /// </summary>
    public partial class WPFHACCPScadenzeMultiple : Window
    {
        private VVModel.HACCPVVM model = null;
        public WPFHACCPScadenzeMultiple()
        {
        }

        public WPFHACCPScadenzeMultiple(VVModel.HACCPVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Cra binds to the model's Cra instead of the whole model, and AggiornaDataContext
            // runs after the assignment so the lookup refreshes.
            Cra.DataContext = this.model.Cra;
            Cra.AggiornaDataContext();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            // Puts the cursor in the lookup first, so input can start without a click.
            Cra.Focus();
        }

        private void btnOk_Click(object sender, RoutedEventArgs e)
        {
            this.DialogResult = true;
            this.Close();
        }
    }
}
