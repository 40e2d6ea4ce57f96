/*
 * Waiter view that only shows the shared view-model through data binding and has no logic of its
 * own.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoCamerieri.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoCamerieri : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoCamerieri()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoCamerieri(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }


}
