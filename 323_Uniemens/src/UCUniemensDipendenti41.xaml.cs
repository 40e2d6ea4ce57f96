using Controlli;
using System;
using Uniemens.VVModel;

namespace Uniemens
{
    /// <summary>
    /// Logica di interazione per UCUniemensDipendenti41.xaml
    /// </summary>
    public partial class UCUniemensDipendenti41 : System.Windows.Controls.UserControl
    {
        UniemensVVM model = null;
        public UCUniemensDipendenti41()
        {
            InitializeComponent();
        }
        public UCUniemensDipendenti41(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;

            this.DataContext = model;
        }

        private void UserControl_Loaded(object sender, System.Windows.RoutedEventArgs e)
        {
            txtQualifica1.Focus();

            model.AltezzaPannello = this.Height;
            // The panel is emptied before the buttons are added, so each load gives exactly
            // Settimane and Giorni rather than adding to the buttons from earlier loads.
            model.Pannello.Svuota();
            model.Pannello.AggiungiBottone("Settimane", new Action(model.RichiamoPannelloSettimane));
            model.Pannello.AggiungiBottone("Giorni", new Action(model.RichiamoPannelloGiorni));

            // The side panel is made visible only for a saved row (Id not 0). A new row keeps bridator
            // current visibility.
            if (model.UniemensDipendentiCorrente.Id != 0) model.Pannello.Visibility = System.Windows.Visibility.Visible;
            
            model.Pannello.BottoneAttivo = "";
            model.StackPanelBoolProperty = true;
        }
    }
}
