/*
 * Dialog that returns an employee through the shared model: cancel clears DipendenteCorrente, and
 * a double-click closes only when it is set.
 */
using System.Windows;
using Controlli;
using Edilizia.VVModel;

namespace Edilizia
{
    /// <summary>
    /// Logica di interazione per WPFCantiereLavoro.xaml
    /// </summary>
    public partial class WPFCantiereLavoro : Window
    {
        private EdiliziaVVM model;
        public WPFCantiereLavoro(EdiliziaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.DipendenteCorrente = null;
            this.Close();
        }

        /// <summary>
        /// Without a selected employee the double-click is ignored and the window stays open.
        /// </summary>
        private void ListViewRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            if (model.DipendenteCorrente != null)
                this.Close();
        }
    }
}
