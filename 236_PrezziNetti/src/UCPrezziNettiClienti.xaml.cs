/*
 * Code-behind for a view that lists client net price lists and their periods, bound to the shared
 * PrezziNettiVVM that it also registers on as UCPNC. A double-click on a list row or on a period
 * row only passes that row's Id to the model's Modifica or ModificaPeriodo.
 */
using Controlli;
using Libreria;
using PrezziNetti.Model;
using PrezziNetti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace PrezziNetti
{
    /// <summary>
    /// Logica di interazione per UCPrezziNettiClienti.xaml
    /// </summary>
    public partial class UCPrezziNettiClienti : UserControl
    {
        PrezziNettiVVM model = null;

        /// <summary>
        /// Registers itself as UCPNC on the shared model, which is also bridator DataContext.
        /// </summary>
        public UCPrezziNettiClienti(PrezziNettiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            model.UCPNC = this;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        { 
        }

        private void lstElencoClienti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstElencoClienti.SelectedItem == null) return;
            // The selected row is cloned and only the clone's Id is passed on; a double-click with
            // nothing selected returns before the model is called.
            model.Modifica((((Listininetti)lstElencoClienti.SelectedItem).Clone() as Listininetti).Id);
        }

        private void lstElencoClientiPeriodi_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lstElencoClientiPeriodi.SelectedItem == null) return;
            // Same pattern as the list rows, but the period's Id goes to ModificaPeriodo.
            model.ModificaPeriodo((((Prezzinettiperiodi)lstElencoClientiPeriodi.SelectedItem).Clone() as Prezzinettiperiodi).Id);
        }
    }
}
