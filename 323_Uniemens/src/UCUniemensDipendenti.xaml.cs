using Controlli;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensDipendenti.xaml
    /// </summary>
    public partial class UCUniemensDipendenti : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensDipendenti()
        {
            InitializeComponent();
        }
        public UCUniemensDipendenti(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            txtQualifica1.Focus();

            model.AltezzaPannello = this.Height;
            // The side panel appears only for a saved row (Id not 0). For a new row it keeps bridator
            // current state, e.g. hidden from the list page.
            if (model.UniemensDipendentiCorrente.Id != 0) model.Pannello.Visibility = System.Windows.Visibility.Visible;
            
            // The page opens with no panel button active.
            model.Pannello.BottoneAttivo = "";
            model.StackPanelBoolProperty = true;
        }
    }
}
