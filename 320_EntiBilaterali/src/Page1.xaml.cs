using System.Collections;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;

using Libreria;
using EntiBilaterali.VVModel;
using EntiBilaterali.DataAccess;


namespace EntiBilaterali
{
  public partial class Page1 : System.Windows.Controls.Page
  {
    EntiBilateraliVVM model = null;

    // Istanzio il model e la UserControl principale, a cui passo il model
    // Il model supporta il DataBinding
    public Page1()
    {
      InitializeComponent();

      EntiBilateraliProvider provider = new EntiBilateraliProvider();
      model = new EntiBilateraliVVM(provider);
      UCEntiBilaterali ucEntiBilaterali = new UCEntiBilaterali(model);

      // ListaUC must be set before any Aggiungi or Modifica call, because showing and closing the
      // management view both pass this stack to InfoPage.
      model.ListaUC = new Stack<UserControl>(20);
      model.ListaUC.Push(ucEntiBilaterali);

      zenrelorGrid1.Children.Add(ucEntiBilaterali);
    }
  }
}  
