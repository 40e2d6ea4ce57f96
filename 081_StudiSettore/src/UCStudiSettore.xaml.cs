/*
 * Code-behind for the user control: the parameterised constructor makes the given view model the
 * DataContext, and leaving the company box reloads that company's activities.
 */
using StudiSettore.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace StudiSettore
{
    /// <summary>
    /// Logica di interazione per UCStudiSettore.xaml
    /// </summary>
    public partial class UCStudiSettore : UserControl
    {
        private StudiSettoreVVM model = null;

        public UCStudiSettore()
        {
            InitializeComponent();
        }

        public UCStudiSettore(StudiSettoreVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void cmbAzienda_LostFocus(object sender, RoutedEventArgs e)
        {
            // Skipped while no company is chosen, because CaricaAttivita reads the selected
            // company's Codice.
            if (model.StudiSettoreCorrente.Azienda != null)
                model.CaricaAttivita();
        }
    }
}
