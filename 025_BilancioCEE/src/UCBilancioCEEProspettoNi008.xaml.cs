/*
 * Lists prospetto rows from the shared view-model and passes the new, update and delete buttons
 * and a row double-click to the matching model methods. Loading it collapses the balance-check
 * controls on the model's UCBLNI host that the Ni005 view shows. The header scroller follows the
 * list horizontally.
 */
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using BilancioCEE.Model;
using BilancioCEE.VVModel;
using Libreria;

namespace BilancioCEE;

public partial class UCBilancioCEEProspettoNi008 : UserControl
{
    private BilancioCEEVVM model = null;

    public UCBilancioCEEProspettoNi008()
    {
    }

    /// <summary>
    /// Only this constructor loads the XAML and stores the model that all handlers call into.
    /// </summary>
    public UCBilancioCEEProspettoNi008(BilancioCEEVVM model)
    {
        InitializeComponent();

        this.model = model;
        DataContext = model;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        model.UCBLNI.lblQuadratura.Visibility = Visibility.Collapsed;
        model.UCBLNI.lblQuadraProspetto.Visibility = Visibility.Collapsed;
        model.UCBLNI.txtBilancio.Visibility = Visibility.Collapsed;
        model.UCBLNI.txtValoreNota.Visibility = Visibility.Collapsed;
    }

    private void scrLista_ScrollChanged(object sender, ScrollChangedEventArgs e)
    {
        // Only horizontal changes are copied, so header and columns stay aligned while vertical
        // scrolling leaves the header where it is.
        if (e.HorizontalChange != 0)
        {
            scrIntesta.ScrollToHorizontalOffset(scrLista.HorizontalOffset);
        }
    }

    private void btnNuovo_Click(object sender, RoutedEventArgs e)
    {
        model.NuovoProspetto();
    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
        model.AggiornaProspetto();
    }

    private void btnCancella_Click(object sender, RoutedEventArgs e)
    {
        model.CancellaProspetto();
    }

    private void lstProspetto_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
        // Passes the row selected at that moment, or null if no row is selected.
        model.ModificaProspetto((Ceebilancionivalori)lstProspetto.SelectedItem);
    }
}
