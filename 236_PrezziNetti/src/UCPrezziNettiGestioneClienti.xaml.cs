/*
 * Client sub-panel of the editing page: it only binds to the shared PrezziNettiVVM it receives,
 * and, unlike the other views, does not register itself on the model.
 */
using PrezziNetti.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per UCPrezziNettiGestioneClienti.xaml
    /// </summary>
    public partial class UCPrezziNettiGestioneClienti : UserControl
    {
        PrezziNettiVVM model = null;

        public UCPrezziNettiGestioneClienti(PrezziNettiVVM model)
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
