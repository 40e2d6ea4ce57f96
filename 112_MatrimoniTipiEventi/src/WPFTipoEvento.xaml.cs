/*
 * Modal editor window bound to the view model. Its ShowDialog returns its own esito: true, false
 * or null, set by its three buttons, with null also when the window is closed another way. The
 * view model treats true as save and false as delete.
 */
using MatrimoniTipiEventi.VVModel;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;

namespace MatrimoniTipiEventi
{
    /// <summary>
    /// Logica di interazione per WPFTipoEvento.xaml
    /// </summary>
    public partial class WPFTipoEvento : Window
    {
        private MatrimoniTipiEventiVVM model;
        /// <summary>
        /// Starts as null, so closing the window without any button reports null.
        /// </summary>
        bool? esito=null;

        public WPFTipoEvento(MatrimoniTipiEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
        }
        /// <summary>
        /// This hides Window.ShowDialog instead of overriding it, so callers get esito only through
        /// a WPFTipoEvento reference.
        /// </summary>
        public bool? ShowDialog()
        {
            base.ShowDialog();
            return this.esito;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = true;
            this.Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = null;
            this.Close();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            esito= false;
            this.Close();
        }
    }
}
