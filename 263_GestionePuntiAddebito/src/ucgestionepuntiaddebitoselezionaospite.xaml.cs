/*
 * Guest selection view bound to the shared view-model. A double click on the list selects the room
 * guest through the model.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoSelezionaOspite.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoSelezionaOspite : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoSelezionaOspite()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoSelezionaOspite(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }

    private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        model.SelezionaOspiteCamera();
    }
}
