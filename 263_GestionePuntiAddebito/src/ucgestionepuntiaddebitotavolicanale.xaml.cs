/*
 * Channel tables view, bound to the shared view-model, with no code-behind logic.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliCanale.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliCanale : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliCanale()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliCanale(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
}
