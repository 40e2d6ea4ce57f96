/*
 * A user control that shows IC data from the shared TabelleIrpefVVM, which is also its binding
 * context. On load it asks the model to fetch the IC data, and its two buttons pass straight to
 * the model to load or check the aliquote.
 */
using TabelleIrpef.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for UCICVisualizza.xaml
    /// </summary>
    public partial class UCICVisualizza : UserControl
    {
        TabelleIrpefVVM model = null;
        public UCICVisualizza()
        {
            InitializeComponent();
        }

        public UCICVisualizza(TabelleIrpefVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaIC();
            // Outside debug mode this button is hidden, so CaricaAliquote can be reached from here
            // only while Libreria.InfoGlobali.ModalitaDebug is true.
            if (!Libreria.InfoGlobali.ModalitaDebug)
                buttonhidden.Visibility = Visibility.Hidden;
        }

      

        private void buttonhidden_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaAliquote();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.VerificaAliquote();
        }
    }
}
