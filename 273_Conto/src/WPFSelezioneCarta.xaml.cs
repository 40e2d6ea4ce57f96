/*
 * A dialog for choosing a card from the model's ElencoCarte, with the first card preselected. Exit
 * sets SelezioneCarta to null, while update leaves the chosen card in place.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;

using Conto.VVModel;

namespace Conto
{
  public partial class WPFSelezioneCarta : Window
  {
    private ContoVVM model = null;
    public WPFSelezioneCarta()
    {
      InitializeComponent();
    }

    public WPFSelezioneCarta(ContoVVM model)
    {
      InitializeComponent();
      this.model = model;
      this.DataContext = model;
      // First() throws if ElencoCarte is empty, so the list must hold at least one card before
      // this dialog is built.
      model.SelezioneCarta = model.ElencoCarte.First();
    }

    private void btnEsci_Click(object sender, RoutedEventArgs e)
    {
      this.Close();
      model.SelezioneCarta = null;
    }

    private void btnAggiorna_Click(object sender, RoutedEventArgs e)
    {
      // Without a selected card the dialog stays open.
      if (model.SelezioneCarta == null)
        return;
      this.Close();
    }

    private void Window_Loaded(object sender, RoutedEventArgs e)
    {
      cmbCarte.Focus();
    }
  }
}
