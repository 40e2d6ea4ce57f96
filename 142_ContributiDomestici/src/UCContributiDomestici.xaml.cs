/*
 * Code-behind that makes the view model it receives the control's DataContext for the XAML
 * bindings and passes the exit event on to the model's Esci. The caller must supply the model at
 * construction.
 */
using ContributiDomestici.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace ContributiDomestici
{
    /// <summary>
    /// Interaction logic for UCContributiDomestici.xaml
    /// </summary>
    public partial class UCContributiDomestici : UserControl
    {
        private ContributiDomesticiVVM model = null;
        public UCContributiDomestici(ContributiDomesticiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        /// <summary>
        /// The handler does no work of its own. Closing is left entirely to the view model.
        /// </summary>
        private void Esci(object sender, RoutedEventArgs e)
        {
            model.Esci();
        }
    }
}
