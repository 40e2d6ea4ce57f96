/*
 * Shows the G-type intercharge list from the shared AcciseVVM and registers itself on the model as
 * UCAACLG.
 */
using System.Windows;
using System.Windows.Controls;
using Accise.Model;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAcquisizioneListaG.xaml
/// </summary>
public partial class UCAcciseAcquisizioneListaG : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAcquisizioneListaG() { }

    public UCAcciseAcquisizioneListaG(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAACLG = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
    }

    private void lstListaG_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        // A double click opens the selected row for editing. The cast expects a Utfintercharge
        // item, and with no selection null is passed on.
        model.ModificaInterCharge((Utfintercharge)lstListaG.SelectedItem);
    }
}
