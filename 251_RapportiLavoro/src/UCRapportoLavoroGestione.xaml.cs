/*
 * Host panel for one employment relationship: the view-model constructor sets DataContext and lets
 * CreaPannelloRapportiLavoro fill StackBottoni.
 */
using Controlli;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportoLavoroGestione.xaml
    /// </summary>
    public partial class UCRapportoLavoroGestione : UserControl
    {
        RapportiLavoroVVM model = null;
        public UCRapportoLavoroGestione(RapportiLavoroVVM model)
        {   
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // InitializeComponent has to run before this call, because StackBottoni is only
            // assigned when the XAML is loaded.
            model.CreaPannelloRapportiLavoro(StackBottoni);
        }
        public UCRapportoLavoroGestione()
        {
            InitializeComponent();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            // Closing is left entirely to the view model.
            model.ChiudiGestioneRapporto();
        }
    }
}
