/*
 * List control for Tributi that binds to the TributiVVM it receives as DataContext. Each button
 * and the list double-click forward to one method of that shared model, which holds the data and
 * state. The control itself stores nothing else.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Tributi.VVModel;
using Tributi.DataAccess;
using Libreria;
using Tributi.Model; 
namespace Tributi;
/// <summary>
/// Logica di interazione per UCTributi.xaml
/// </summary>
public partial class UCTributi : UserControl
{
    TributiVVM model = null;
    public UCTributi(TributiVVM model)
    {
        InitializeComponent();
        this.model = model;

        DataContext = model;
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("Tributi");
    }

    private void btnNuovo_Click(object sender, RoutedEventArgs e)
    {
        model.Aggiungi();
    }

    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
        // SelectedItem is cast to Model.Tributi, so a double-click with no row selected passes
        // null to Modifica.
        model.Modifica((Model.Tributi)listView1.SelectedItem);
    }

    private void btnVisualizza_Click(object sender, RoutedEventArgs e)
    {
        model.CaricaTributi();
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        // Loading on show is skipped while AziendaCorrente is null; btnVisualizza calls
        // CaricaTributi without this check.
        if (model.AziendaCorrente != null)
            model.CaricaTributi();
    }

    private void btnRavvedimento_Click(object sender, RoutedEventArgs e)
    {
        model.Ravvedimento();
    }

    private void button1_Click(object sender, RoutedEventArgs e)
    {
        model.StampaTributi();
    }

    private void btnRateCovid_Click(object sender, RoutedEventArgs e)
    {
        model.GestioneRateCovid();
    }
}
