/*
 * Dialog for adding, editing or deleting a contact (Referenti) of a registry record through
 * GestioneAnagraficaVVM. The buttons call the view model's update, delete or link methods and then
 * close. Every close passes through Window_Closing, which calls GetReferenti for the record on a
 * fresh view model instance.
 */
using GestioneAnagrafica.Model;
using Libreria;
using System.ComponentModel;
using System.Windows;

namespace GestioneAnagrafica;

/// <summary>
/// Logica di interazione per WPFReferenti.xaml
/// </summary>
public partial class WPFReferenti : Window
{
    private GestioneAnagrafica.VVModel.GestioneAnagraficaVVM model;
    public Anagrafica AnagraficaCorrente { get; set; }
    public Referenti ReferenteCorrente { get; set; }
    

    /// <summary>
    /// A null item starts a new contact linked to ana by bridator Id. The same instance goes to the view
    /// model and is the DataContext, so edits reach the model directly.
    /// </summary>
    public WPFReferenti(Anagrafica ana, Referenti item)
    {
        InitializeComponent();
        AnagraficaCorrente = ana;
        if (item != null)
            ReferenteCorrente = item;
        else
        {
            ReferenteCorrente = new();
            ReferenteCorrente.IdAnagrafica = ana.Id;
        }
        model = new();
        model.ReferenteCorrente = ReferenteCorrente;
        DataContext = ReferenteCorrente; 
    }

    private void btnCerca_Click(object sender, RoutedEventArgs e)
    {
        WPFRicercaAnagrafica ricercaanagrafica = new ();
        var anagsel = ricercaanagrafica.ShowDialog();
        // The search dialog returns null when closed without a selection. Otherwise the chosen
        // record's Id becomes the contact's IdReferente before the view model stores it.
        if (anagsel == null)
            return;
        ReferenteCorrente.IdReferente = anagsel.Id;
        model.AggiornaIdReferente();
        Close();
    }

    private void btnNuovo_Click(object sender, RoutedEventArgs e)
    {
        ReferenteCorrente = new();
        ReferenteCorrente.IdAnagrafica = AnagraficaCorrente.Id;
    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
        model.AggiornaReferente();
        Close();
    }

    private void btnCancella_Click(object sender, RoutedEventArgs e)
    {
        model.Cancellareferente();
        Close();

    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        Close();
    }

    /// <summary>
    /// Runs on every Close call above as well, so it follows saves and deletions as well as Esci.
    /// </summary>
    private void Window_Closing(object sender, CancelEventArgs e)
    {
        GestioneAnagrafica.VVModel.GestioneAnagraficaVVM model = new();
        model.GetReferenti(AnagraficaCorrente);
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
        // cbxScarico is visible only when InfoGlobali.ModuloUtente is 3.
        if (!(InfoGlobali.ModuloUtente == 3))
            cbxScarico.Visibility = Visibility.Hidden;

    }
}
