/*
 * Hosts the departures controls for an ElencoPartitiVVM passed in by the page. The constructor
 * makes the model the DataContext and shows the grouping field for one licence code. The print
 * button calls the model's parameterless Stampa, and the exit button closes the page registered as
 * "ElencoPartiti". Changing the report type switches the date inputs between a single date and a
 * from/to range.
 */
using System.Windows;
using System.Windows.Controls;
using ElencoPartiti.VVModel;
using Libreria;

namespace ElencoPartiti;
/// <summary>
/// Logica di interazione per UCElencoPartiti.xaml
/// </summary>
public partial class UCElencoPartiti : UserControl
{
    ElencoPartitiVVM model=null;

    public UCElencoPartiti()
    {
        InitializeComponent();
    }
    public UCElencoPartiti(ElencoPartitiVVM model)
	{
		InitializeComponent();
        this.model = model;
        DataContext = model;

        // The grouping field is shown only for this licence code; elsewhere Raggruppamento stays
        // at bridator default and is still passed to the provider.
        if (InfoGlobali.LicenzaUso == "1002")
        {
            lblRaggruppamento.Visibility = Visibility.Visible;
            txtRaggruppamento.Visibility = Visibility.Visible;
        }
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("ElencoPartiti");
    }

    private void btnStampa_Click(object sender, RoutedEventArgs e)
    {
        model.Stampa();
    }

    private void ComboBox_SelectionChanged(object sender, SelectionChangedEventArgs e)
    {
        // Returns early while no report type is selected, because the Id check below would
        // otherwise dereference null.
        if (model.TipoStampa == null) return;

        if (model.TipoStampa.Id == 0)
        {
            // The view model never sets DataFineFiltro, so it starts at DateTime.MinValue.
            // Selecting type 0 pulls an earlier end date up to the start date: an end two days
            // before the start becomes equal to it.
            if (model.DataFineFiltro<model.DataFiltro) model.DataFineFiltro=model.DataFiltro;
            lblData.Content = "Dalla data";
            lblDataFine.Visibility = Visibility.Visible;
            txtDataFine.Visibility = Visibility.Visible;
        }
        else
        {
            // Any other type uses a single date, so the end-date label and field are collapsed and
            // free their layout space.
            lblData.Content = "Data";
            lblDataFine.Visibility = Visibility.Collapsed;
            txtDataFine.Visibility= Visibility.Collapsed;
        }
    }
}
