/*
 * Hosts the sheet-numbering form and forwards its events to NumerazioneFogliVVM, which is also its
 * DataContext for bindings.
 */
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Libreria;
using NumerazioneFogli.DataAccess;
using NumerazioneFogli.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace NumerazioneFogli
{
    /// <summary>
    /// Logica di interazione per UCNumerazioneFogli.xaml
    /// </summary>
    public partial class UCNumerazioneFogli : UserControl
    {
        NumerazioneFogliVVM model = null;
        public UCNumerazioneFogli(NumerazioneFogliVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Handing this control to the view model lets ImpostaAzienda move focus to
            // txtEsercizio after a company change; until this line runs, UCNF is null and that
            // step is skipped.
            model.UCNF = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtEsercizio.Focus();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("NumerazioneFogli");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.Stampa();
        }

        /// <summary>
        /// When the company combo loses focus, the selection becomes the current company both in
        /// the model and in InfoGlobali, then ImpostaAzienda reloads the activities and the year.
        /// </summary>
        private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            model.AziendaCorrente = cmbAzienda.SelectedItem as GestioneAnagrafica.Model.Aziende;
            InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
            InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
            model.ImpostaAzienda();
        }
    }
}
