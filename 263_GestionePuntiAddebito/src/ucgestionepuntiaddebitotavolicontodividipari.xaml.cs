/*
 * Equal split-bill view. It only binds to the shared view-model and has no event handlers.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliContoDividiPari.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliContoDividiPari : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliContoDividiPari()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliContoDividiPari(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
}
