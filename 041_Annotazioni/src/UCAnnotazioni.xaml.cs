/*
 * Code-behind for the note edit control. It binds to the shared AnnotazioniVVM, puts focus in the
 * description box when loaded, and asks the model to reset swHotel when the module combo loses
 * focus.
 */
using Annotazioni.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace Annotazioni
{
    /// <summary>
    /// Logica di interazione per UCAnnotazioni.xaml
    /// </summary>
    public partial class UCAnnotazioni : UserControl
    {
        private AnnotazioniVVM model = null;

        public UCAnnotazioni()
        {
            InitializeComponent();
        }
        public UCAnnotazioni(AnnotazioniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtDescrizione.Focus();
        }

        private void comboBox1_LostFocus(object sender, RoutedEventArgs e)
        {
            // ctrTipomodulo reads AnnotazioniCorrente.Modulo, so a current note must already be
            // set when the combo loses focus.
            model.ctrTipomodulo();
        }
    }
}
