using System.Windows.Controls;

namespace StampaMalattie;
/// <summary>
/// Interaction logic for page.xaml
/// </summary>
public partial class Page1 : Page
{
    /// <summary>
    /// Kept in a field so the view model lives as long as the page that created it.
    /// </summary>
    private VVModel.StampaMalattieVVM model =  null;
    public Page1()
    {
        InitializeComponent();
        // The page builds bridator own data provider and view model, then hands both to the management
        // control.
        DataAccess.SampaMalattieProvider p= new DataAccess.SampaMalattieProvider();
        model = new VVModel.StampaMalattieVVM(p);
        // The control gets the view model through bridator constructor, which also makes it the
        // control's DataContext.
        UCStampaMalattieGestione x = new UCStampaMalattieGestione(model);
        zenrelorGrid1.Children.Add(x);
    }


}
