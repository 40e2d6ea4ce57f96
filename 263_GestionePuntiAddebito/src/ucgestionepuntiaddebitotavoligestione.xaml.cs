/*
 * Table management view. It is bound to the shared view-model and has no code-behind behaviour.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliGestione.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliGestione : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliGestione()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliGestione(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
}
