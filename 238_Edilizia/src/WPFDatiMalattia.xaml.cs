/*
 * Sickness-data dialog bound to the shared model; its only handler clears DipendenteCorrente and
 * closes the window.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Edilizia.VVModel;

namespace Edilizia
{
    /// <summary>
    /// Logica di interazione per WPFDatiMalattia.xaml
    /// </summary>
    public partial class WPFDatiMalattia : Window
    {
        private EdiliziaVVM model;
        public WPFDatiMalattia(EdiliziaVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        /// <summary>
        /// Only DipendenteCorrente is reset here; DatoMalattiaCorrente keeps its value.
        /// </summary>
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.DipendenteCorrente = null;
            this.Close();
        }
    }
}
