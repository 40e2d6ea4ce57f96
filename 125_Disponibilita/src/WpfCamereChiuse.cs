/*
 * Shows the closed rooms held in the model's ListaCamereChuse: the title takes the first distinct
 * Data value as dd/MM/yyyy, the label counts list entries, the window centres on its owner, and
 * the button closes it.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Disponibilita.VVModel;

namespace Disponibilita;
/// <summary>
/// Logica di interazione per WpfCamereChiuse.xaml
/// </summary>
public partial class WpfCamereChiuse : Window
{
    private DisponibilitaVVM model;
    public WpfCamereChiuse(DisponibilitaVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;

        Title = "Dettaglio Camere Chiuse del " + model.ListaCamereChuse.Select(x => x.Data).Distinct().First().ToString("dd/MM/yyyy");

        lblcamere.Content = "Totale " + model.ListaCamereChuse.Count.ToString();

        WindowStartupLocation = WindowStartupLocation.CenterOwner;
    }

    private void Button_Click(object sender, RoutedEventArgs e)
    {
        Close();
    }
}
