/*
 * Modal dialog bound to the shared view-model for changing a sottoconto; it focuses cmbConto on
 * load, closes with DialogResult true on Aggiorna, and on Esci closes with DialogResult left
 * unset.
 */
using System.Windows;
using System.Windows.Controls;

using PianoConti.VVModel;
using LibreriaContabilita.Model;

namespace PianoConti
{
    public partial class WPFPianoContiCambiaSottoconto
    {
        private PianoContiVVM model = null;
        /// <summary>
        /// This constructor skips InitializeComponent and leaves model null.
        /// </summary>
        public WPFPianoContiCambiaSottoconto()
        {
        }
        public WPFPianoContiCambiaSottoconto(PianoContiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            cmbConto.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = true;
        }
    }
}
