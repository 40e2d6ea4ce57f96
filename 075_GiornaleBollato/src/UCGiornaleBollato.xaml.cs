/*
 * Binds the journal screen to the shared view model and forwards its buttons to the model's print
 * and unlock actions. Leaving the company combo copies the selection into the model and global
 * info, then has the model reapply it; leaving a text box resets the start number when the dates
 * differ.
 */
using System;
using System.Windows.Controls;
using System.Windows;
using System.Windows.Input;
using Controlli;
using GestioneAnagrafica.Model;

namespace GiornaleBollato;

public partial class UCGiornaleBollato : UserControl
{
    private VVModel.GiornaleBollatoVVM model = null;

    public UCGiornaleBollato(VVModel.GiornaleBollatoVVM model)
    {
        InitializeComponent();
        this.model = model;
		this.DataContext = model;
        model.UCSB = this;
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
        txtEsercizio.Focus();
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
        Libreria.InfoGlobali.ChiudiPagina("GiornaleBollato");
    }

    private void btnStampa_Click(object sender, RoutedEventArgs e)
    {
        model.Stampa();
    }

    private void btnSblocco_Click(object sender, RoutedEventArgs e)
    {
        model.Sblocco();
    }

    private void ComboRicerca_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
        model.AziendaCorrente = cmbAzienda.SelectedItem as GestioneAnagrafica.Model.Aziende;
        // Throws if no company is selected, since the as-cast yields null; the Id is narrowed to
        // short.
        Libreria.InfoGlobali.IdAziendaCorrente = (short)model.AziendaCorrente.Id;
        Libreria.InfoGlobali.AziendaCorrente = model.AziendaCorrente.RagionprineVane;
		model.ImpostaAzienda();
    }

	private void TextBox_PreviewLostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
    {
		// Ripone a 1 il numero di inizio se la data di inizio è modificata
		DateTime d = model.StampaDataInizio; // Data di inizio stampa
		DateTime? dt = model.DatiAnnuali.GiornaleBollatoDataRegistrazione;  // Data di inizio da DatiAnnuali
		// A null annual date also counts as different, so the number resets to 1.
		if (d != dt) // Sono diverse
            model.StampaNumeroInizio = 1;
    }
}
