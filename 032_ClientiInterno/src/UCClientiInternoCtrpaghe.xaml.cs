/*
 * Contracts panel of a client's edit page. A contract chosen in the combo can be added to or
 * removed from the current client. Selecting a row in the client's contract list puts the matching
 * contract back in the combo.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Libreria;
using ClientiInterno.VVModel;
using ClientiInterno.Model;

namespace ClientiInterno
{
    /// <summary>
    /// Logica di interazione per UCClientiInternoCtrpaghe.xaml
    /// </summary>
    public partial class UCClientiInternoCtrpaghe : UserControl
    {
        ClientiInternoVVM model = null;
        /// <summary>
        /// Necessario per il designer
        /// </summary>
        public UCClientiInternoCtrpaghe() 
        {
        }

        public UCClientiInternoCtrpaghe(ClientiInternoVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }



        #region Event-Handler

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The name set here is the panel label used by CreaPannelloAnagrafica.
            model.PannelloAttivo = "Contratti";
            model.CreaPannelloAnagrafica(stackPanel1);
            if (model.ItemCorrente.Id == 0)
                model.SalvaCliente();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }


        
        private void btnAggiungi_Click(object sender, RoutedEventArgs e)
        {
            // With no contract selected, the button does nothing.
            if (cmbContratti.SelectedItem == null)
                return;
            // SelectedValue must be a decimal integer within Int16 range, or Parse throws. For
            // example, "12" gives 12, while "40000" throws OverflowException.
            int codContratto = Int16.Parse(cmbContratti.SelectedValue.ToString()); 
            model.AggiungiContratto(codContratto);
        }

        private void btnCancella_Click(object sender, RoutedEventArgs e)
        {
            if (cmbContratti.SelectedItem == null)
                return;
            int codContratto = Int16.Parse(cmbContratti.SelectedValue.ToString());
            model.EliminaContratto(codContratto);
        }

        private void listView1_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            Ctrpaghe ctrpagheCorr = listView1.SelectedItem as Ctrpaghe;
            // Codes are compared as strings: row code 7 matches "7" but not "07". If no contract
            // matches, First throws InvalidOperationException.
            var t = model.ListaContratti.First(x => x.Codice == ctrpagheCorr.Codice.ToString());
            cmbContratti.SelectedItem = t;
        }
        #endregion
    }
}
