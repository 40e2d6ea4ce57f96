using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Disponibilita.VVModel;

namespace Disponibilita;
/// <summary>
/// Logica di interazione per WpfDettaglioPrenotazioni.xaml
/// </summary>
public partial class WpfDettaglioPrenotazioni : Window
{
    private DisponibilitaVVM model;
    public WpfDettaglioPrenotazioni(DisponibilitaVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
        // An empty list returns early so First() cannot throw; the window then keeps bridator default
        // title, label and startup position.
        if (model.ListaDettaglioPrenotazioni.Count == 0)
            return;

        Title = "Dettaglio Prenotazioni del " + model.ListaDettaglioPrenotazioni.Select(x => x.Data).Distinct().First().ToString("dd/MM/yyyy");

        // The label adds up Quantita over every row, e.g. rows of 2 and 3 show 5.
        lblcamere.Content = "Totale camere prenotate " + model.ListaDettaglioPrenotazioni.Sum(x => x.Quantita).ToString();

        WindowStartupLocation = WindowStartupLocation.CenterOwner;
    }

    private void Button_Click(object sender, RoutedEventArgs e)
    {
        Close();
    }

}
