/*
 * Split-bill view that moves ordered lines between bills through the shared view-model. A left
 * click moves one unit of the current line, or its whole quantity if that is below one. A right
 * click asks for a quantity first. Another button gives the selected line back through the model.
 */
using GestionePuntiAddebito.Model;
using GestionePuntiAddebito.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace GestionePuntiAddebito;
/// <summary>
/// Logica di interazione per UCGestionePuntiAddebitoTavoliContoDividi.xaml
/// </summary>
public partial class UCGestionePuntiAddebitoTavoliContoDividi : UserControl
{
    GestionePuntiAddebitoVVM model = null;
    public UCGestionePuntiAddebitoTavoliContoDividi()
    {
        InitializeComponent();
    }
    public UCGestionePuntiAddebitoTavoliContoDividi(GestionePuntiAddebitoVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }
    //metodo comune per pulsante e tasso destro
    private void btnCaricaOrdinatoDettaglioDividiConto(object sender, RoutedEventArgs e)
    {
        //default 1
        if (this.model.DividiContoDettaglioCorrente.Quantita >= 1)
            model.CaricaOrdinatoDettaglioDividiConto(1);
        else
        model.CaricaOrdinatoDettaglioDividiConto(model.DividiContoDettaglioCorrente.Quantita);
    }
    /// <summary>
    /// Asks for a decimal quantity in a dialog and moves it only if it is not zero and not above
    /// the line's quantity. For example, on a line with 3 units, 2 is moved but 4 is ignored.
    /// </summary>
    private void btnRightCaricaOrdinatoDettaglioDividiConto(object sender, MouseButtonEventArgs e)
    {
        //Inserimento quantita
        Addebiti ad = model.DividiContoDettaglioCorrente;
        if (ad == null) return;
         InputBox ibxQuantita = new InputBox("Imposta la quantità", TipoTexbox.ContoDecimale, 4, 2);
        ibxQuantita.ShowDialog();
        if (ibxQuantita.Valore != null && ibxQuantita.ValoreDecimale != 0 && ibxQuantita.ValoreDecimale <= ad.Quantita)
        {
            // Puts back the line captured before the dialog was shown, so the quantity is applied
            // to that same line.
            model.DividiContoDettaglioCorrente = ad;
            model.CaricaOrdinatoDettaglioDividiConto(ibxQuantita.ValoreDecimale);
        }
    }

    /// <summary>
    /// Passes the ListBox selection, which is null when nothing is selected, to the model to return
    /// that line.
    /// </summary>
    private void btnRicaricaOrdinatoDettaglioDividiConto(object sender, RoutedEventArgs e)
    {
        //annullare comando
        var ad = lbDettaglio.SelectedItem as Addebiti;
        model.RicaricaOrdinatoDettaglioDividiConto(ad);
    }
}
