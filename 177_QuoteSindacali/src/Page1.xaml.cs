using QuoteSindacali.DataAccess;
using QuoteSindacali.VVModel;
using System.Windows.Controls;

namespace QuoteSindacali
{
  /// <summary>
  /// Logica di interazione per Page1.xaml
  /// </summary>
  public partial class Page1 : Page
  {
    private QuoteSindacaliVVM model = null;

    /// <summary>
    /// Builds one provider and one view model per page and hands the same view model to the user
    /// control, so the control and the page share bridator state.
    /// </summary>
    public Page1()
    {
      InitializeComponent();

      QuoteSindacaliProvider provider = new QuoteSindacaliProvider();

      model = new QuoteSindacaliVVM(provider);

      UCQuoteSindacali userControl = new UCQuoteSindacali(model);

      this.zenrelorGrid1.Children.Add(userControl);

    }
  }
}
