using System.Windows.Controls;

namespace Venditabanco
{
    /// <summary>
    /// Logica di interazione per UCVenditabancoTastiera.xaml
    /// </summary>
    public partial class UCVenditabancoTastiera : UserControl
    {
        private VVModel.VenditabancoVVM model = null;
        public UCVenditabancoTastiera(VVModel.VenditabancoVVM model)
        {
            // The control shares the caller's view model instead of making bridator own, so bridator
            // bindings read and write the same sale state as the other screens built on that
            // model.
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
    }
}
