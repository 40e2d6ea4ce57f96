/*
 * Bill header view that shows the shared view-model through data binding and has no logic of its
 * own.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliContoIntestazione.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliContoIntestazione : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliContoIntestazione()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliContoIntestazione(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
}
