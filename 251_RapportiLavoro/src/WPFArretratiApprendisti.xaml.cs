/*
 * Modal confirmation window bound to a DlgApprendisti. Its own ShowDialog returns a plain bool:
 * true only after the confirm button, and false after the cancel button or any other way of
 * closing.
 */
using Controlli;
using Libreria;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Interop;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per WPFArretratiApprendisti.xaml
    /// </summary>
    public partial class WPFArretratiApprendisti : Window
    {
        /// <summary>
        /// This starts false, so closing from the title bar counts as a cancel.
        /// </summary>
        bool esito = false;
        DlgApprendisti dlg;
        public WPFArretratiApprendisti(DlgApprendisti dlg)
        {
            InitializeComponent();
            this.dlg = dlg;
            DataContext = dlg;
            WindowStartupLocation = WindowStartupLocation.CenterOwner;
            
       }


        public bool ShowDialog()
        {
            base.ShowDialog();
            return esito;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            esito = true;
            Close();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            esito = false;
            Close();
        }
    }
}
