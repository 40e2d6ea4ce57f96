/*
 * Builds the page by creating the provider and the VVM and wrapping them in
 * UCConsolidamentoCedolini. It seeds the VVM's ListaUC stack with that control before placing it
 * in zenrelorGrid1. SelezioniAnagrafiche later peeks this stack to find the control to swap out.
 */
using ConsolidamentoCedolini.DataAccess;
using ConsolidamentoCedolini.VVModel;
using Controlli;
using Libreria;
using System.Collections.Generic;
using System.Windows.Controls;


namespace ConsolidamentoCedolini
{
  /// <summary>
  /// Interaction logic for Page.xaml
  /// </summary>
  public partial class Page1 : Page
  {
    ConsolidamentoCedoliniVVM model = null;

    public Page1()
    {
      InitializeComponent();

      ConsolidamentoCedoliniProvider provider = new ConsolidamentoCedoliniProvider();
      model = new ConsolidamentoCedoliniVVM(provider);

      UCConsolidamentoCedolini uc = new UCConsolidamentoCedolini(model);
      model.ListaUC = new System.Collections.Generic.Stack<UserControl>(20);
      model.ListaUC.Push(uc);
      zenrelorGrid1.Children.Add(uc);
    }
  }

}
