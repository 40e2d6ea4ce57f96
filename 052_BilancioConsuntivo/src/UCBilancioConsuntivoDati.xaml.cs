/*
 * Edit page for the consuntivo rows. It shares the main screen's view model, so the selected
 * building, year and code carry over. Its buttons start, save or delete the current row and
 * trigger the movement calculation. Exit navigates back through the same ListaUC stack.
 */
using BilancioConsuntivo.VVModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace BilancioConsuntivo;

/// <summary>
/// Interaction logic for UCBilancioConsuntivoDati.xaml
/// </summary>
public partial class UCBilancioConsuntivoDati : UserControl
{
    BilancioConsuntivoVVM model = null;

    public UCBilancioConsuntivoDati(BilancioConsuntivoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
    public UCBilancioConsuntivoDati()
    {
        InitializeComponent();
    }


    /// <summary>
    /// Returns to the main control through the shared stack, passing the same model so its
    /// selections are kept.
    /// </summary>
    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoPage.VediPage<UCBilancioConsuntivo>(model.ListaUC, model);

    }

    /// <summary>
    /// Moves focus to the table combo, because a row without a table is ignored by AggiornaDato.
    /// </summary>
    private void btnNuovo_Click(object sender, RoutedEventArgs e)
    {
        model.NuovoDato();
        cbTabella.Focus();
    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
        model.AggiornaDato();
    }

    private void btnCancella_Click(object sender, RoutedEventArgs e)
    {
        model.CancellaDato();
    }

    private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
        if (listView1.SelectedItem == null) return;
        // The as cast yields null for an item of any other type.
        var dato = listView1.SelectedItem as BilancioConsuntivo.Model.CondominiConsuntivo;
        model.ModificaDato(dato);
        cbTabella.Focus();
    }

    /// <summary>
    /// Recomputes the rows and reloads the list shown in listView1.
    /// </summary>
    private void btnCalcolo_Click(object sender, RoutedEventArgs e)
    {
        model.CalcoloMovimenti();
    }
}
