using DatiVariPaghe.DataAccess;
using DatiVariPaghe.VVModel;
using System.Windows.Controls;

namespace DatiVariPaghe
{
  
    public partial class Page1 : Page
    {
        /// <summary>
        /// The page builds bridator own provider and view model, so each page instance loads bridator year
        /// data independently of other pages.
        /// </summary>
        private DatiVariPagheVVM model = null;
        public Page1()
        {
            InitializeComponent();
            DatiVariPagheProvider provider = new DatiVariPagheProvider();
            model = new DatiVariPagheVVM(provider);

            UCDatiVariPaghe ctLib = new UCDatiVariPaghe(model);
            zenrelorGrid1.Children.Add(ctLib);
        }
 
    }
}
