/*
 * Main statement control, bound to the shared view model. Its focus, selection, keyboard and mouse
 * handlers pass user actions to that model: changing company, checking activity and year,
 * switching account type, and opening an entry.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;
using Libreria;
using LibreriaContabilita;
using LibreriaContabilita.Model;
using GestioneAnagrafica.Model;
using EstrattoContoIva.VVModel;

namespace EstrattoContoIva;

/// <summary>
/// Logica di interazione per ucestrattocontoiva.xaml
/// </summary>
public partial class UCEstrattoContoIva : UserControl
{
    public UCEstrattoContoIva(EstrattoContoIvaVVM model)
    {
        InitializeComponent();

        this.model = model;
        DataContext = model;
        // CtrTipoConto uses UCEC without a null check to host the filter panel, and SceltaAttivita
        // uses it to refocus the year box, so the reference must be set here.
        model.UCEC = this;
    }

    private EstrattoContoIvaVVM model = null;

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        txtEsercizio.Focus();
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("EstrattoContoIva");
    }

    /// <summary>
    /// When the company combo loses focus, the selected company is pushed into the model.
    /// ImpostaAzienda then reloads its activities and year.
    /// </summary>
    private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
        model.AziendaCorrente = cmbAzienda.SelectedItem as Aziende;
        model.ImpostaAzienda();
    }

    private void cmbAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
        txtAttivita.IsEnabled = true;
    }

    /// <summary>
    /// cmbAttivita enables this box and focusing it disables it again. The box acts as a one-shot
    /// trigger that checks the chosen activity against the year.
    /// </summary>
    private void txtAttivita_GotKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
        txtAttivita.IsEnabled = false;
        model.SceltaAttivita();
    }

    private void txtEsercizio_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
        // Holding Shift (as with Shift+Tab) skips the check. swEsercizio is true only during the
        // call, so SceltaAttivita does not pull focus back here after a valid year, though it
        // still does after an error.
        if (Keyboard.Modifiers == ModifierKeys.Shift) return;
        model.swEsercizio = true;
        model.SceltaAttivita();
        model.swEsercizio = false;
    }

    private void cmbTipoConto_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
        model.CtrTipoConto();
    }

    private void lstECIva_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
        model.ModificaPN((Model.ListaECIva)lstEC.SelectedItem);
    }

    private void lstECIva_KeyDown(object sender, KeyEventArgs e)
    {
        if (e.Key == Key.Enter)
        {
            // Enter with no row selected is ignored.
            if (lstEC.SelectedItem == null) return;
            model.ModificaPN((Model.ListaECIva)lstEC.SelectedItem);
        }
    }
}
