/*
 * A dialog for the RT data of the current bill, bound to the shared ContoVVM and confirmed through
 * DialogResult. The PDF option is shown only when a module check passes. Turning it on fills in
 * the PDF email address from the registry record of the bill's holder.
 */
using System;
using System.Windows;
using System.Windows.Controls;

using Libreria;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using Conto.VVModel;
using Main;

namespace Conto
{
  public partial class WPFContoDatiRT : Window
  {
    ContoVVM model = null;
    public WPFContoDatiRT()
    {
      InitializeComponent();
    }

    public WPFContoDatiRT(ContoVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
      // The PDF control starts collapsed and is shown only if the module check for 81 at today's
      // date returns true.
      rtPdf.Visibility = Visibility.Collapsed;
      if (Varie.controlloattivazionemodulo(81, DateTime.Today) == true)
        rtPdf.Visibility = Visibility.Visible;
    }

    private void btnOK_Click(object sender, RoutedEventArgs e)
    {
      DialogResult = true;
      this.Close();
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
      txtCodice.Focus();
    }

    private void CheckBox_Checked(object sender, RoutedEventArgs e)
    {
      // The address is filled in only when the PDF switch is on, no email is set yet and the
      // holder id is set and nonzero. An address the user typed is therefore kept.
      if (model.swPdf == true && string.IsNullOrEmpty(model.EmailPdf) == true && model.CassaCorrente.IdAnagraficaIntestatario.IsNullOrZero() == false)
      {
        // The holder check above is what makes reading .Value here valid.
        Anagrafica anagrafica = GestioneAnagraficaProvider.GetAnagraficaStampa(model.CassaCorrente.IdAnagraficaIntestatario.Value);
        model.EmailPdf = anagrafica.IndirizzoEmail;
      }
    }
  }
}
