/*
 * Main consuntivo screen. It binds to the shared view model and turns button clicks and focus
 * changes into calls on that model: print, summary, open the data page, and reload the allocation
 * codes.
 */
using BilancioConsuntivo.VVModel;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace BilancioConsuntivo;

/// <summary>
/// Interaction logic for UCBilancioConsuntivo.xaml
/// </summary>
public partial class UCBilancioConsuntivo : UserControl
{
    BilancioConsuntivoVVM model = null;

    public UCBilancioConsuntivo(BilancioConsuntivoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
    /// <summary>
    /// Leaves model null, which only suits designer use, because every handler below dereferences
    /// model.
    /// </summary>
    public UCBilancioConsuntivo()
    {
        InitializeComponent();
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("BilancioConsuntivo");
    }

    private void btnStampa_Click(object sender, RoutedEventArgs e)
    {
        model.Stampa();
    }

    /// <summary>
    /// Reloads the allocation codes only when a building is selected and the year is nonzero,
    /// because CaricaCodiciRiparto reads CondominioCorrente.Id.
    /// </summary>
    private void cmbCondomini_LostFocus(object sender, RoutedEventArgs e)
    {
        if (model.CondominioCorrente != null && model.AnnoCorrente != 0)
            model.CaricaCodiciRiparto();
    }

    private void TextBox_LostFocus(object sender, RoutedEventArgs e)
    {
        if (model.CondominioCorrente != null && model.AnnoCorrente != 0)
            model.CaricaCodiciRiparto();
    }

    private void btnRiepilogo_Click(object sender, RoutedEventArgs e)
    {
        model.Riepilogo();
    }

    /// <summary>
    /// Loads the rows for the chosen building, year and code, then swaps this control for the data
    /// page.
    /// </summary>
    private void btnDati_Click(object sender, RoutedEventArgs e)
    {
        model.VediDatiConsuntivo();
    }
}
