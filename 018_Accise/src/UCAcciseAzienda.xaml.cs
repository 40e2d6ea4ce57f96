/*
 * Company screen bound to the shared AcciseVVM and registered as UCAA. A double click on a site
 * row passes that Aziendesedi to ModificaSede. The update button calls AggiornaSede, and the exit
 * button closes the Accise page.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAzienda.xaml
/// </summary>
public partial class UCAcciseAzienda : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAzienda() { }

    public UCAcciseAzienda(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAA = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("Accise");

    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
        model.AggiornaSede();
    }

    private void lstSedi_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        // With no row selected, the cast yields null, and that null is what ModificaSede receives.
        model.ModificaSede((Model.Aziendesedi)lstSedi.SelectedItem);
    }
}
