/*
 * Shows a dialog window bound to the shared view-model, which lets the user view it and close it
 * with the exit button.
 */
using Controlli;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Xml.Serialization;
using InvioDatiFatture.DataAccess;

namespace InvioDatiFatture
{
    public partial class WPFInvioDatiFattureScelta : Window
    {
        VVModel.InvioDatiFattureVVM model = null;
        public WPFInvioDatiFattureScelta()
        {
        }
       public WPFInvioDatiFattureScelta(VVModel.InvioDatiFattureVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// This method hides Window.ShowDialog and throws away its result, so callers get no dialog
        /// outcome.
        /// </summary>
        public void ShowDialog()
        {
            base.ShowDialog();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();

        }
    }
}
