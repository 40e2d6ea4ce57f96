/*
 * Code-behind for the tax-exemption screen, bound to the shared StruttureRicettiveVVM. It offers
 * only two actions: saving the exemptions through AggiornaEsenzioniTax and leaving through
 * EsciPageEsenzioniTax, with no selection or new-record step here.
 */
using StruttureRicettive.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace StruttureRicettive
{
  /// <summary>
  /// Interaction logic for UCStruttureRicettiveEsenzioniTax.xaml
  /// </summary>
  public partial class UCStruttureRicettiveEsenzioniTax : UserControl
  {
    private StruttureRicettiveVVM model = null;

    public UCStruttureRicettiveEsenzioniTax()
    {
      InitializeComponent();
    }

    public UCStruttureRicettiveEsenzioniTax(StruttureRicettiveVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void Aggiorna_Click(object sender, RoutedEventArgs e)
    {
      model.AggiornaEsenzioniTax();
    }

    private void Esci_Click(object sender, RoutedEventArgs e)
    {
      model.EsciPageEsenzioniTax();
    }
  }
}
