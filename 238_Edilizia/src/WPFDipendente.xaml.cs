/*
 * Employee picker dialog: cancel clears DipendenteCorrente, and a double-click closes only once it
 * is set; both exits dispose lstviewdipendente before Close.
 */
using System.Windows;
using Controlli;
using Edilizia.VVModel;

namespace Edilizia
{
    /// <summary>
    /// Logica di interazione per WPFDipendente.xaml
    /// </summary>
    public partial class WPFDipendente : Window
    {
        private EdiliziaVVM model;
        public WPFDipendente(EdiliziaVVM model)
        {
            this.model = model;
            this.DataContext = model;
            InitializeComponent();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.DipendenteCorrente = null;
            lstviewdipendente.Dispose();
            this.Close();
        }

        /// <summary>
        /// A double-click that leaves DipendenteCorrente null neither disposes the list nor closes
        /// the window.
        /// </summary>
        private void ListViewRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            if (model.DipendenteCorrente != null)
            {
                lstviewdipendente.Dispose();
                this.Close();
            }
        }
    }
}
