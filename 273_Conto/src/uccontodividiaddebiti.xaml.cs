/*
 * Lets the user mark entries of the model's ListaAddebitiDivisione and keeps two sums on the
 * model: unselected entries go to ImportoContoDivisione1 and selected ones to
 * ImportoContoDivisione2. Loading, the select-all and select-none buttons and checkbox changes all
 * recompute both sums. Conferma hands the work to PassaAddebiti, and Esci hands it to
 * EsciPageDocumento.
 */
using Conto.VVModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Libreria;

namespace Conto
{
  /// <summary>
  /// Logica di interazione per UCContoDividiAddebiti.xaml
  /// </summary>
  public partial class UCContoDividiAddebiti : UserControl
  {
    /// <summary>
    /// Gate for CheckBox_CheckedUnchecke. While it is false, checkbox events skip the
    /// recalculation. It starts false and becomes true only after the first RicalcoloTotali in
    /// UserControl_Loaded.
    /// </summary>
    public bool swTotali { get; set; }
    
    private ContoVVM model = null;
    public UCContoDividiAddebiti()
    {
      InitializeComponent();
    }

    public UCContoDividiAddebiti(ContoVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
      model.EsciPageDocumento();
    }

    private void btnSiTutto_Click(object sender, RoutedEventArgs e)
    {
      // Checkbox events raised while the items change are ignored. A single RicalcoloTotali runs
      // after the loop instead of one per item.
      swTotali = false;
      foreach (var item in model.ListaAddebitiDivisione)
      {
        item.Selezione = true;
      }
      swTotali = true;
      RicalcoloTotali();
    }

    private void btnNoTutto_Click(object sender, RoutedEventArgs e)
    {
      swTotali = false;
      foreach (var item in model.ListaAddebitiDivisione)
      {
        item.Selezione = false;
      }
      swTotali = true;
      RicalcoloTotali();
    }

    private void btnConferma_Click(object sender, RoutedEventArgs e)
    {
      model.PassaAddebiti();
    }

    private void UserControl_Loaded(object sender, RoutedEventArgs e)
    {
      txtContoDestinazione.Focus();
      RicalcoloTotali();
      swTotali = true;
    }

    private void RicalcoloTotali()
    {
      // Example: entries with TotaleStampa 10 (unselected), 25 and 5 (both selected) give 10 and
      // 30. An empty list gives 0 for both.
      model.ImportoContoDivisione1 = model.ListaAddebitiDivisione.Where(x => !x.Selezione).Sum(s => s.TotaleStampa);
      model.ImportoContoDivisione2 = model.ListaAddebitiDivisione.Where(x => x.Selezione).Sum(s => s.TotaleStampa);
    }

    private void CheckBox_CheckedUnchecke(object sender, RoutedEventArgs e)
    {
      if (swTotali)
        RicalcoloTotali();
    }
  }
}
