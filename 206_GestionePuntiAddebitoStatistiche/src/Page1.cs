using System.Windows.Controls;
using System.Windows;
using System.Windows.Automation;

namespace GestionePuntiAddebitoStatistiche
{
    /// <summary>
    /// Logica di interazione per Page.xaml
    /// </summary>
    public partial class Page1 : System.Windows.Controls.Page
    {
        private VVModel.GestionePuntiAddebitoStatisticheVVM model = null;

        public Page1()
        {
            InitializeComponent();

            // InitializeComponent must run before this, because zenrelorGrid1 is only assigned by the
            // generated XAML loading code; otherwise the Add call would hit a null field.
            DataAccess.GestionePuntiAddebitoStatisticheProvider provider = new DataAccess.GestionePuntiAddebitoStatisticheProvider();
            // The page builds the provider and view model itself and keeps the model, so the
            // hosted control receives it already wired.
            this.model = new VVModel.GestionePuntiAddebitoStatisticheVVM(provider);
            UCGestionePuntiAddebitoStatistiche zenrelorPage = new UCGestionePuntiAddebitoStatistiche(this.model);
            this.zenrelorGrid1.Children.Add(zenrelorPage);
        }
    }
}
