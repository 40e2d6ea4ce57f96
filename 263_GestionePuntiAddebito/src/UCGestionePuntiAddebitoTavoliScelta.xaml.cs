/*
 * User control bound to the shared view model; when it loads, it finds a TextBox named txtScelta
 * inside the template of contentcontrol and gives it keyboard focus.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliScelta.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliScelta : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoTavoliScelta()
        {
            InitializeComponent();
        }
        public UCGestionePuntiAddebitoTavoliScelta(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // txtScelta belongs to the ContentControl's template, not to this control's name
            // scope, so it is looked up with Template.FindName against the templated control; a
            // null result makes Focus throw, and a non-TextBox makes the cast throw.
            System.Windows.Controls.TextBox lTextBox = (System.Windows.Controls.TextBox)contentcontrol.Template.FindName("txtScelta", contentcontrol);
            lTextBox.Focus();
        }
    }
}
