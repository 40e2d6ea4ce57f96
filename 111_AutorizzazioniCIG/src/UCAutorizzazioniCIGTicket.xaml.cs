/*
 * Code-behind for the ticket list control. A double-click on a row hands that row to the view
 * model as the current event and then calls EventiDividi.
 */
using AutorizzazioniCIG.Model;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace AutorizzazioniCIG
{
    public partial class UCAutorizzazioniCIGTicket : UserControl
    {
        // VIEWMODEL
        AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model = null;

        #region COSTRUTTORI

        public UCAutorizzazioniCIGTicket()
        {
            InitializeComponent();
        }
        public UCAutorizzazioniCIGTicket(AutorizzazioniCIG.VVModel.AutorizzazioniCIGVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        
        #endregion

        #region EVENTI

        private void lvwAutorizzazioniCIG_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (lvwAutorizzazioniCIG.SelectedItem is null)
                return;

            // This is a direct cast, so a selected item of any type other than AppoggioEventi
            // throws InvalidCastException instead of reaching the model.
            model.AppoggioEventiCorrente = (AppoggioEventi)lvwAutorizzazioniCIG.SelectedItem;
            model.EventiDividi();
        }

        #endregion
    }
}
