/*
 * Hosts the payments view and binds it to the view-model it receives, which becomes the
 * DataContext for its bindings. The PHSE button is hidden unless the licence matches, and clicking
 * it runs the view-model's Excel export.
 */
using System.Windows;
using System.Windows.Controls;
using VersamentiDipendenti.VVModel;

namespace VersamentiDipendenti
{
    /// <summary>
    /// Logica di interazione per UCVersamentiDipendentiVisualizza.xaml
    /// </summary>
    public partial class UCVersamentiDipendentiVisualizza : UserControl
    {
        VersamentiDipendentiVVM model = null;

        public UCVersamentiDipendentiVisualizza()
        {
            InitializeComponent();
        }

        public UCVersamentiDipendentiVisualizza(VersamentiDipendentiVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

            // Any other licence value collapses btnPHSE, so the Excel export cannot be started
            // from this control.
            if (Libreria.InfoGlobali.LicenzaUso!="755")
                btnPHSE.Visibility = System.Windows.Visibility.Collapsed;


         }



        private void btnPHSE_Click(object sender, RoutedEventArgs e)
        {
            model.FileExcelPHSE();
        }
    }
}
