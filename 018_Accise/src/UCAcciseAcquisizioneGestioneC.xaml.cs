/*
 * Detail form for a C-type intercharge record, bound to the shared AcciseVVM and registered as
 * UCAACGC. Focus-loss handlers push edits into the model. Leaving the accise combo reloads the
 * article list for the chosen accise, and leaving the date or movement-type fields runs the
 * model's checks.
 */
using System.Windows;
using System.Windows.Controls;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAcquisizioneGestioneC.xaml
/// </summary>
public partial class UCAcciseAcquisizioneGestioneC : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAcquisizioneGestioneC() { }

    public UCAcciseAcquisizioneGestioneC(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAACGC = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
    }

    private void cboAccise_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
    {
        LibreriaMagazzino.Model.Tabelleaccise tabelleaccise=cboAccise.SelectedItem as LibreriaMagazzino.Model.Tabelleaccise;
        // With no selection, or an item that is not Tabelleaccise, the previous UtfArticoliAccise
        // is kept. The article list is still reloaded and rebound either way.
        if (tabelleaccise!=null) model.UtfArticoliAccise = tabelleaccise.Id;
        model.CaricaUtfArticoli();
        cboUtfArticolo.ItemsSource = model.ListaUtfArticoliCodici;   
    }

    private void txtDataMovimento_LostFocus(object sender, RoutedEventArgs e)
    {
        model.CtrDataMovimento();
    }

    private void ComboBox_LostFocus(object sender, System.Windows.RoutedEventArgs e)
    {
        model.CtrTipoMovimento();
    }
}
