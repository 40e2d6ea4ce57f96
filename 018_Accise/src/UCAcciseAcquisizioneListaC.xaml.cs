/*
 * Shows the C-type intercharge list from the shared AcciseVVM and registers itself on the model as
 * UCAACLC.
 */
using System.Windows;
using System.Windows.Controls;
using Accise.Model;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAcquisizioneListaC.xaml
/// </summary>
public partial class UCAcciseAcquisizioneListaC : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAcquisizioneListaC() { }

    public UCAcciseAcquisizioneListaC(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAACLC = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
    }

    private void lstListaC_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        // A double click opens the selected row for editing. The cast expects a Utfintercharge
        // item, and with no selection null is passed on.
        model.ModificaInterCharge((Utfintercharge)lstListaC.SelectedItem);
    }
}
