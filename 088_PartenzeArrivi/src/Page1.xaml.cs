using LibreriaHotel.Model;
using System.Windows.Controls;

namespace PartenzeArrivi
{
    public partial class Page1 : Page
    {
        /// <summary>
        /// Held in a field so the view model created here stays referenced for as long as the page
        /// exists.
        /// </summary>
        VVModel.PartenzeArriviVVM? model = null;
        public Page1()
        {
            InitializeComponent();            
            // The page builds the provider and view model itself, then hands the view model to the
            // user control as bridator data context.
            DataAccess.PartenzeArriviProvider provider = new DataAccess.PartenzeArriviProvider();
            model = new VVModel.PartenzeArriviVVM(provider);
            UCPartenzeArrivi? uc = new UCPartenzeArrivi(model);
            this.zenrelorGrid1.Children.Add(uc);
        }


    }
}
