/*
 * Acquisition screen that sends each button to the shared AcciseVVM: view, new, update and delete
 * for intercharge records, plus starting an acquisition. The constructor stores the control on the
 * model as UCAAC, so the model can reach this screen.
 */
using System.Windows;
using System.Windows.Controls;
using Libreria;
using Accise.VVModel;

namespace Accise;

/// <summary>
/// Logica di interazione per UCAcciseAcquisizione.xaml
/// </summary>
public partial class UCAcciseAcquisizione : UserControl
{
    private AcciseVVM model = null;
    public UCAcciseAcquisizione() { }

    public UCAcciseAcquisizione(AcciseVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = this.model;
        model.UCAAC = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
       
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        InfoGlobali.ChiudiPagina("Accise");

    }

    private void btnVisualizza_Click(object sender, RoutedEventArgs e)
    {
        model.VisualizzaInterCharge();
    }

    private void btnNuovoInterCharge_Click(object sender, RoutedEventArgs e)
    {
        model.NuovoInterCharge();
    }

    private void btnAggiornaInterCharge_Click(object sender, RoutedEventArgs e)
    {
        model.AggiornaInterCharge();
    }

    private void btnCancellaInterCharge_Click(object sender, RoutedEventArgs e)
    {
        model.CancellaInterCharge();
    }

    private void btnAcquisizioneInterCharge_Click(object sender, RoutedEventArgs e)
    {
        model.InizioAcquisizione();
    }

    private void ComboBox_LostFocus(object sender, RoutedEventArgs e)
    {
        // When the combo loses focus, record type C sets the register type to M. Any other value,
        // including null or empty, sets Z.
        if (model.AcquisizioneTipoRecord == "C")
            model.AcquisizioneTipoRegistro = "M";
        else
            model.AcquisizioneTipoRegistro = "Z";
    }
}
