/*
 * Table bill view bound to the shared view-model. A double click on the label has the model work
 * out the discount from the net amount.
 */
using GestionePuntiAddebito.VVModel;
using System.Windows.Controls;
using System.Windows.Input;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliConto.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliConto : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliConto()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliConto(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }


    private void Label_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
        this.model.TavoliContoScontoDaNetto();
    }
}
