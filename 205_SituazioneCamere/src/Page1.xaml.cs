using System.Windows;
using System.Windows.Controls;

namespace SituazioneCamere
{
    /// <summary>
    /// Interaction logic for Page1.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        /// <summary>
        /// Kept in a field so the view model the control binds to lives as long as the page.
        /// </summary>
        SituazioneCamere.VVModel.SituazioneCamereVVM model = null;
        public Page1()
        {
            InitializeComponent();
            // The page builds bridator own provider and view model; the control below only receives
            // them.
            DataAccess.SituazioneCamereProvider provider = new DataAccess.SituazioneCamereProvider();
            model = new VVModel.SituazioneCamereVVM(provider);
            UCSituazioneCamere uc = new UCSituazioneCamere(model);
            // The control goes into the page's root grid, so it is all the page shows.
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
