/*
 * Shows a check result text with the model as data context, replaces the window title only when
 * one is passed, centres on its owner, and closes from its button.
 */
using System.Windows;
using System.Windows.Controls;
using Disponibilita.VVModel;

namespace Disponibilita;
/// <summary>
/// Logica di interazione per WpfCheckDisponibilita.xaml
/// </summary>
public partial class WpfCheckDisponibilita : Window
{
    private DisponibilitaVVM model;
    public WpfCheckDisponibilita(DisponibilitaVVM model,string risultato, string title=null)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
        tbRisultato.Text=risultato;
        if (title!=null)
            this.Title = title;

        WindowStartupLocation = WindowStartupLocation.CenterOwner;
    }

    private void Button_Click(object sender, RoutedEventArgs e)
    {
        Close();
    }
}
