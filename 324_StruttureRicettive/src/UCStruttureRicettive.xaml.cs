/*
 * Code-behind for the form that edits a structure's master data. It keeps the shared
 * StruttureRicettiveVVM, which is also the DataContext, so the bound fields and each click handler
 * act on the same instance and its SRCorrente. Most buttons hand off to the model, which opens the
 * closures, tax-period, exemption and interfacing screens. Logo paths and the token are written
 * straight onto SRCorrente.
 */
using StruttureRicettive.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace StruttureRicettive;

/// <summary>
/// UserControl per la modifica delle anagrafiche delle strutture ricettive
/// </summary>
public partial class UCStruttureRicettive : UserControl
{
    private StruttureRicettiveVVM model = null;

    public UCStruttureRicettive()
    {
        InitializeComponent();
    }

    public UCStruttureRicettive(StruttureRicettiveVVM model)
    {
        InitializeComponent();
        this.model = model;
        this.DataContext = model;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        txtDescrizione.Focus();
    }

    private void ComboRicerca_LostFocus(object sender, RoutedEventArgs e)
    {
        model.CaricaAttivita();
    }

    private void Chiusura_Click(object sender, RoutedEventArgs e)
    {
        model.GestioneChiusure();
    }

    private void PeriodiTassa_Click(object sender, RoutedEventArgs e)
    {
        model.GestionePeriodiTax();
    }

    private void EsenzioniTassa_Click(object sender, RoutedEventArgs e)
    {
        model.GestioneEsenzioniTax();
    }

    private void btnSceltaIntestazione_Click(object sender, RoutedEventArgs e)
    {
        string[] file = Libreria.Varie.SceltaFile();
        // Only a single chosen file is kept; an empty or multiple selection leaves the logo path
        // as it was.
        if (file.Count()  == 1)
        {
            model.SRCorrente.LogoIntestazioneFattura = file[0];
        }
    }

    private void btnSceltaPiede_Click(object sender, RoutedEventArgs e)
    {
        string[] file = Libreria.Varie.SceltaFile();
        if (file.Count() == 1)
        {
            model.SRCorrente.LogoPiedeFattura = file[0];
        }
    }

    private void btnToken_Click(object sender, RoutedEventArgs e)
    {
        Controlli.InputBox box = new Controlli.InputBox("Imposta il token", Controlli.TipoTexbox.stringa, 1000);
        box.Valore = model.SRCorrente.TokenInvioCityTax;

        // The dialog result is not checked, so whatever ValoreStringa holds when the box closes
        // replaces the token.
        box.ShowDialog();
        model.SRCorrente.TokenInvioCityTax = box.ValoreStringa;
    }

    private void btnTwilio_Click(object sender, RoutedEventArgs e)
    {
        WPFStruttureRicettiveTwilio win = new WPFStruttureRicettiveTwilio(model);
        win.ShowDialog();
        // AggiornaSR runs only after the window's Aggiorna button has set DialogResult to true;
        // cancelling or closing the window skips the save.
        if (win.DialogResult != true) return;
        model.AggiornaSR();
    }

    private void Interfacciamenti(object sender, RoutedEventArgs e)
    {
        model.GestioneInterfacciamenti();
    }
}
