/*
 * User control bound to the shared view model passed to its constructor; when it appears, keyboard
 * focus goes to txtScelta so input can be typed straight away.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;

namespace GestionePuntiAddebito
{
    /// <summary>
    /// Logica di interazione per UCGestionePuntiAddebitoTavoliSposta.xaml
    /// </summary>
    public partial class UCGestionePuntiAddebitoTavoliSposta : UserControl
    {

        private VVModel.GestionePuntiAddebitoVVM model = null;
        public UCGestionePuntiAddebitoTavoliSposta()
        {
            InitializeComponent();
        }
        public UCGestionePuntiAddebitoTavoliSposta(VVModel.GestionePuntiAddebitoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        /// <summary>
        /// Done on Loaded because focus can only be given once the control is in the visual tree.
        /// </summary>
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtScelta.Focus();
        }

    }

}
