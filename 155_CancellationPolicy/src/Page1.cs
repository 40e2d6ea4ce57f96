/*
 * Creates the page's data provider and wraps it in one CancellationPolicyVVM. It then shows a
 * UCCancellationPolicy bound to that model inside zenrelorGrid1, after pushing it first onto the
 * model's ListaUC stack.
 */
using System.Windows;
using System.Windows.Controls;
using System.Collections.Generic;
using Controlli;
using CancellationPolicy.VVModel;
using CancellationPolicy.DataAccess;
using CancellationPolicy.Model;

namespace CancellationPolicy
{
    /// <summary>
    /// Page.xaml에 대한 상호 작용 논리
    /// </summary>
    public partial class Page1 : Page
    {
      CancellationPolicyVVM model = null;
        public Page1()
        {
          InitializeComponent();
         
          CancellationPolicyProvider Provider = new CancellationPolicyProvider();
          model = new CancellationPolicyVVM(Provider);
          UCCancellationPolicy uc = new UCCancellationPolicy(model);

          // Capacity 20 is only an initial size, because Stack<T> grows past it as needed.
          model.ListaUC = new Stack<UserControl>(20);
          model.ListaUC.Push(uc);

          this.zenrelorGrid1.Children.Add(uc);
        }
    }
}
