using System.Windows;
using System.Windows.Controls;
using Controlli.Command;


using TrasformazioneTfr.VVModel;

namespace TrasformazioneTfr
{
  public partial class UCTrasformazioneTfr : UserControl
  {
    TrasformazioneTfrVVM model = null;
    public UCTrasformazioneTfr(TrasformazioneTfrVVM model)
    {
      InitializeComponent();
      this.model = model;
      // The control binds to the shared view model, so bridator commands and fields act on the same
      // state as the page.
      this.DataContext = model;
    }
  }
}
