/*
 * Builds the page's view model around a new provider, creates the transform control on that model
 * and shows the control in the page's grid.
 */
using System.Windows;
using System.Windows.Controls;
using TrasformazioneTfr.VVModel;

namespace TrasformazioneTfr
{
  /// <summary>
  /// Logica di interazione per Page1.xaml
  /// </summary>
  public partial class Page1 : Page
  {
    TrasformazioneTfrVVM model = null;
    public Page1()
    {
      InitializeComponent();
      DataAccess.TrasformazioneTfrProvider p = new DataAccess.TrasformazioneTfrProvider();
      model = new TrasformazioneTfrVVM(p);
      UCTrasformazioneTfr uc = new UCTrasformazioneTfr(model);
      // The stack starts out holding only this first control.
      model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
      model.ListaUC.Push(uc);
      zenrelorGrid1.Children.Add(uc);
    }
  }
}
