/*
 * Manages accounts through the shared view model. Each button forwards to the matching account
 * method. A double click loads the selected Account for editing. After an edit or a new account,
 * focus moves to the email field.
 */
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Memorandum.Model;
using Memorandum.VVModel;

namespace Memorandum
{
/// <summary>
/// Logica di interazione per UCMemorandumAccount.xaml
/// </summary>
public partial class UCMemorandumAccount : UserControl
{
    private MemorandumVVM model=null;
    /// <summary>
    /// Leaves model null and does not run InitializeComponent.
    /// </summary>
    public UCMemorandumAccount()
    {
    }

    public UCMemorandumAccount(MemorandumVVM model)
    {
      InitializeComponent();
      this.model = model; // salvo il riferimento dei model
      DataContext = model; //memorizzo il model nel DataContext
    }

  private void btnEsci_Click(object sender, RoutedEventArgs e)
  {
    model.EsciPageGestione();
  }

  private void btnAggiorna_Click(object sender, RoutedEventArgs e)
  {
    model.AggiornaAccount();
  }

  private void btnCancella_Click(object sender, RoutedEventArgs e)
  {
    model.CancellaAccount();
  }

  private void lvAccount_MouseDoubleClick(object sender, MouseButtonEventArgs e)
  {
    // With nothing selected, nothing is loaded for editing.
    if (lvAccount.SelectedItem == null)
      return;
    // If the item is not an Account, the as cast passes null.
    model.ModificaAccount(lvAccount.SelectedItem as Account);
    txtIndirizzoEmail.Focus();
  }

  private void btnNuovo_Click(object sender, RoutedEventArgs e)
  {
    model.AggiungiAccount();
    txtIndirizzoEmail.Focus();
  }
}
}
