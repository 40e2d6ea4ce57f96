/*
 * Window that works on the shared view-model passed to its constructor and bound as DataContext,
 * so the recipient chosen in the combo lands in model.DestinatarioCorrente. Esci closes and clears
 * the recipient, while Aggiorna closes only once a recipient is chosen.
 */
using System.Windows;
using System.Windows.Controls;
using TableauRisorse.VVModel;
using Libreria;
using Controlli;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per WPFComponentePagante.xaml
    /// </summary>
    public partial class WPFComponentePagante : Window
    {
        TableauRisorseVVM model = null;

        public WPFComponentePagante()
        {
            InitializeComponent();
        }

        public WPFComponentePagante(TableauRisorseVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }

        #region Eventi

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            this.Close();
            // Clearing the recipient sets Esci apart from Aggiorna, which closes with the choice
            // kept.
            model.DestinatarioCorrente = null;
        }

        private void btnAggiorna_Click(object sender, RoutedEventArgs e)
        {
            // With no recipient chosen the click does nothing and the window stays open.
            if (model.DestinatarioCorrente == null) return;
            this.Close();
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            this.cmbDestinatario.Focus();
        }

        #endregion

    }
}
