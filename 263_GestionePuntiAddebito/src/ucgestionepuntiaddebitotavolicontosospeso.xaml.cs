/*
 * Suspended bill view. It binds to the shared view-model and has no logic of its own.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliContoSospeso.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliContoSospeso : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliContoSospeso()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliContoSospeso(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
}
