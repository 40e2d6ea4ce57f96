/*
 * A user control that shows IO data from the shared TabelleIrpefVVM, which is also its
 * DataContext. Each time it is loaded it calls CaricaIO. Page1 creates it as the first view and
 * pushes it onto ListaUC.
 */
using System.Windows;
using System.Windows.Controls;
using TabelleIrpef.VVModel;

namespace TabelleIrpef
{
    /// <summary>
    /// Interaction logic for UCIOVisualizza.xaml
    /// </summary>
    public partial class UCIOVisualizza : UserControl
    {
        TabelleIrpefVVM model = null;
        public UCIOVisualizza()
        {
            InitializeComponent();
        }

        public UCIOVisualizza(TabelleIrpefVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaIO();

       

        }

     
    }
}
