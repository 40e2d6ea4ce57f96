/*
 * Supplier sub-panel of the editing page, which also sets the model's Fornitore when it places
 * this panel; here it only binds to the shared PrezziNettiVVM.
 */
using PrezziNetti.Model;
using PrezziNetti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per UCPrezziNettiGestioneFornitori.xaml
    /// </summary>
    public partial class UCPrezziNettiGestioneFornitori : UserControl
    {
        PrezziNettiVVM model = null;

        public UCPrezziNettiGestioneFornitori(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }


        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
        }
    }
}
