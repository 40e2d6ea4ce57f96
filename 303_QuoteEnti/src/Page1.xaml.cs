using QuoteEnti.VVModel;
using QuoteEnti.DataAccess;

namespace QuoteEnti
{

  public partial class Page1 : System.Windows.Controls.Page
  {
    private QuoteEntiVVM model = null;
    public Page1()
    {
      InitializeComponent();
      // The provider reads funds and companies from the database in bridator constructor, so building
      // this page runs those queries.
      QuoteEntiProvider provider = new QuoteEntiProvider();
      model = new QuoteEntiVVM( provider );
      UCQuoteFondo uc = new UCQuoteFondo( model );
      zenrelorGrid1.Children.Add( uc );
    }
  }
}
