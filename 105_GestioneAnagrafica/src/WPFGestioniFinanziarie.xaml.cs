using System.Windows;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Window of the "finanza" menu entry, opened modally by Finanza.
    /// </summary>
    public partial class WPFGestioniFinanziarie : Window
    {
        public WPFGestioniFinanziarie()
        {
            InitializeComponent();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
    }
}
