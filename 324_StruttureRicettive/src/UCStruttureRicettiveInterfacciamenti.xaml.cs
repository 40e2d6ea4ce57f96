/*
 * Code-behind for editing the interfacings of the current structure. The model's
 * InterfacciamentoCorrente is the record being edited, and after a save or delete the list is
 * reloaded with GetInterfacciamenti and a blank record takes its place. Each new record created
 * here gets a handler on OnCaricaTerminiAggiuntivi, so that when the record raises that event the
 * model reloads its extra terms.
 */
using StruttureRicettive.Model;
using StruttureRicettive.VVModel;
using System.Windows;

namespace StruttureRicettive
{
  /// <summary>
  /// Interaction logic for UCStruttureRicettiveInterfacciamenti.xaml
  /// </summary>
  public partial class UCStruttureRicettiveInterfacciamenti : System.Windows.Controls.UserControl
  {
    private StruttureRicettiveVVM model = null;

    public UCStruttureRicettiveInterfacciamenti(StruttureRicettiveVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    public UCStruttureRicettiveInterfacciamenti()
    {
      InitializeComponent();
    }
    
    private void Button_Click(object sender, System.Windows.RoutedEventArgs e)
    {
      // Starts a new record: the type choice is enabled and the record is tied to the structure
      // through the structure's Id.
      model.SceltaTipoEnabled = true;
      this.model.InterfacciamentoCorrente = new StrutturericettiveInterfacciamenti();
      this.model.InterfacciamentoCorrente.IdStruttura = model.SRCorrente.Id;
      // The subscription belongs to this record object, so it is repeated every time a fresh
      // record replaces the current one.
      this.model.InterfacciamentoCorrente.OnCaricaTerminiAggiuntivi += InterfacciamentoCorrente_OnCaricaTerminiAggiuntivi;
    }


    private void Button_Click_1(object sender, System.Windows.RoutedEventArgs e)
    {
      model.AggiornaInterfacciamento(model.InterfacciamentoCorrente);
      model.Interfacciamenti = model.GetInterfacciamenti();
      model.InterfacciamentoCorrente = new StrutturericettiveInterfacciamenti();
      this.model.InterfacciamentoCorrente.OnCaricaTerminiAggiuntivi += InterfacciamentoCorrente_OnCaricaTerminiAggiuntivi;
    }

    private void InterfacciamentoCorrente_OnCaricaTerminiAggiuntivi() 
    {
      model.CaricaTerminiAggiuntivi();
    }

    private void Cancella(object sender, System.Windows.RoutedEventArgs e)
    {
      model.CancellaInterfacciamento(model.InterfacciamentoCorrente);
      model.Interfacciamenti = model.GetInterfacciamenti();
      model.InterfacciamentoCorrente = new StrutturericettiveInterfacciamenti();
      this.model.InterfacciamentoCorrente.OnCaricaTerminiAggiuntivi += InterfacciamentoCorrente_OnCaricaTerminiAggiuntivi;
    }

    private void Importa(object sender, System.Windows.RoutedEventArgs e)
    {
      model.ImportaInterfacciamenti();
      model.Interfacciamenti = model.GetInterfacciamenti();
    }

    private void Button_Click_2(object sender, System.Windows.RoutedEventArgs e)
    {
      Controlli.InputBox win = new Controlli.InputBox("Termine condizione");
      // The term is added only if the box is confirmed; the whole list is then saved with
      // AggiornaTermini and reloaded.
      if (win.ShowDialog() == true)
      {
        model.InterfacciamentoCorrente.TerminiAggiuntivi.Add(win.ValoreStringa);
        model.AggiornaTermini(model.InterfacciamentoCorrente.TerminiAggiuntivi);
        model.CaricaTerminiAggiuntivi();
      }
      
    }

    private void listView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
    {
      // With no row selected the current record stays as it is.
      if (listView1.SelectedItem == null) return;
      this.model.InterfacciamentoCorrente = listView1.SelectedItem as StrutturericettiveInterfacciamenti;
      // Extra terms are loaded only when the selected record's Tipo is "PO".
      if (model.InterfacciamentoCorrente.Tipo == "PO") model.CaricaTerminiAggiuntivi();
    }

    private void Button_Click_3(object sender, System.Windows.RoutedEventArgs e)
    {
      model.EsciPagePeriodiTax();
    }
  }
}
