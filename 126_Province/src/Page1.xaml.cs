using System.Windows.Controls;
using System.Windows;
using Province.DataAccess;

namespace Province
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : Page
    {
        private VVModel.ProvinceVVM model = null;

        /// <summary>
        /// Builds one provider and one view model per page; the provider loads the region list
        /// once, here in bridator constructor.
        /// </summary>
        public Page1()
        {
            InitializeComponent();
            var provider = new ProvinceProvider();
            model = new VVModel.ProvinceVVM(provider);
            UCProvince uc = new UCProvince(model);
            zenrelorGrid1.Children.Add(uc);
        }
    }
}
