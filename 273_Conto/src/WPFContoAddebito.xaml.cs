/*
 * A dialog for editing the current charge held by the shared ContoVVM, which is bound as
 * DataContext. Choosing a service or department passes the choice to the model, which loads that
 * service's departments or applies the department change. Before the user can change either combo,
 * its GotFocus handler stores the value currently held. Both exit paths clear AddebitoCorrente,
 * but the update button closes only when AggiornaAddebito succeeds.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using Conto.VVModel;

namespace Conto
{
  public partial class WPFContoAddebito : Window
  {
    /// <summary>
    /// Set only by the second constructor, and most handlers read it, so that constructor is the
    /// one to use.
    /// </summary>
    private ContoVVM model = null;
    public WPFContoAddebito()
    {
      InitializeComponent();
    }

    public WPFContoAddebito(ContoVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
      // The checkbox for charging the guest is shown only when there is exactly one till and bridator
      // Addebito flag is "A"; otherwise it stays collapsed as declared in the XAML.
      if (model.ListaCassa.Count() == 1 && model.CassaCorrente.Addebito == "A")
        cbAddebitoCliente.Visibility = Visibility.Visible;
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
      this.Close();
      // Closing first and then clearing AddebitoCorrente discards the edit in progress.
      model.AddebitoCorrente = null;
    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
      // A false result keeps the dialog open with the entry intact.
      if(!model.AggiornaAddebito())
        return;
      this.Close();
      model.AddebitoCorrente = null;
    }

    private void cmbServizi_SelectedItemChanged(object sender, Controlli.ElementoEventArgs e)
    {
      // The selection can become null, and the model is not called then.
      if (cmbServizi.SelectedItem == null)
        return;
      model.CaricaRepartiServizio(cmbServizi.SelectedItem as Model.Servizi);
    }

    private void cmbServizi_LostFocus(object sender, RoutedEventArgs e)
    {
      // When the department combo is disabled, focus skips it and goes straight to the quantity
      // box.
      if(!cmbReparto.IsEnabled)
        txtQuantita.Focus();
    }

    private void cmbReparto_SelectedItemChanged(object sender, SelectionChangedEventArgs e)
    {
      if (cmbReparto.SelectedItem == null)
        return;
      model.CambioReparto(cmbReparto.SelectedItem as Model.Reparti);
    }

    private void cmbReparto_GotFocus(object sender, RoutedEventArgs e)
    {
      // Stores the department held before the user picks a new one.
      model.RepartoPrecedente = model.AddebitoCorrente.Reparto;
    }

    private void cmbServizi_GotFocus(object sender, RoutedEventArgs e)
    {
      // Entering the service combo re-enables the department combo and stores the service held
      // before any change.
      cmbReparto.IsEnabled = true;
      model.ServizioPrecedente = model.AddebitoCorrente.Servizio;
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
      cmbServizi.Focus();
    }
  }
}
