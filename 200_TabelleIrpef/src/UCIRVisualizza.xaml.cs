/*
 * A user control bound to the shared TabelleIrpefVVM. On load it calls CaricaIR so that the model
 * holds the IR data its bindings display.
 */
using System.Windows;
using System.Windows.Controls;
using TabelleIrpef.VVModel;

namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for UCIRVisualizza.xaml
    /// </summary>
    public partial class UCIRVisualizza : UserControl
    {
        TabelleIrpefVVM model = null;
        public UCIRVisualizza()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Only this constructor sets the model and DataContext; the parameterless one leaves model
        /// null.
        /// </summary>
        public UCIRVisualizza(TabelleIrpefVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaIR();
        }
    }
}
