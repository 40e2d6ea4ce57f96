/*
 * Root accise control that binds to the AcciseVVM it is given. When it loads, it rebuilds the
 * model's button panel with the Azienda button active, and its exit button closes the Accise page.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAccise.xaml
/// </summary>
public partial class UCAccise : UserControl
{
    private AcciseVVM model = null;
    public UCAccise() { }

    public UCAccise(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;

    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        model.CreaPannello();
        model.Pannello.BottoneAttivo = "Azienda";
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("Accise");
    }
}
