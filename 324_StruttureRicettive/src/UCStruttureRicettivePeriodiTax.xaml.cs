/*
 * Code-behind for the list of tax periods, bound to the shared StruttureRicettiveVVM. The new,
 * update, delete and exit buttons each forward to the matching model method, and a double-click on
 * a row chooses the period to edit.
 */
using StruttureRicettive.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace StruttureRicettive
{
  /// <summary>
  /// Interaction logic for UCStruttureRicettivePeriodiTax.xaml
  /// </summary>
  public partial class UCStruttureRicettivePeriodiTax : UserControl
  {
    private StruttureRicettiveVVM model = null;

    public UCStruttureRicettivePeriodiTax()
    {
      InitializeComponent();
    }

    public UCStruttureRicettivePeriodiTax(StruttureRicettiveVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void Nuovo_Click(object sender, RoutedEventArgs e)
    {
      model.NuovaPeriodiTax();
    }

    private void Aggiorna_Click(object sender, RoutedEventArgs e)
    {
      model.AggiornaPeriodiTax();
    }

    private void Cancella_Click(object sender, RoutedEventArgs e)
    {
      model.CancellaPeriodiTax();
    }

    private void Esci_Click(object sender, RoutedEventArgs e)
    {
      model.EsciPagePeriodiTax();
    }

    private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
    {
      // Nothing happens without a selection; otherwise the row goes to ModificaPeriodiTax as a
      // Struttureperioditassa.
      if (listView1.SelectedItem != null) model.ModificaPeriodiTax(listView1.SelectedItem as StruttureRicettive.Model.Struttureperioditassa);
    }

  }
}
