/*
 * Code-behind for the contract header page, bound to the ContrattiVVM it receives, which is also
 * its DataContext. On load it passes its Height to the model, shows the model's panel with
 * "Testata" as the active button and focuses the description. The exit, duplicate and export
 * buttons only forward to the model.
 */
using Contratti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using static Libreria.InfoGlobali;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiGestione.xaml
    /// </summary>
    public partial class UCContrattiGestione : UserControl
    {
        ContrattiVVM model = null;
        public UCContrattiGestione()
        {
        }

        public UCContrattiGestione(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The shared panel takes bridator height from this control's Height.
            model.AltezzaPannello = this.Height; 
            model.Pannello.Visibility = Visibility.Visible;
            model.Pannello.BottoneAttivo = "Testata";
            txtDescrizione.Focus();
     }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnDuplica_Click(object sender, RoutedEventArgs e)
        {
            model.DuplicaContratto();
        }

        private void btnEsporta_Click(object sender, RoutedEventArgs e)
        {
            model.EsportaContratto();
        }

        //apri il textbox del codice con doppio click su di esso
        private void TextBox_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // Nothing in this control sets Focusable back to false, so after one double click the
            // code box stays reachable for as long as the control lives.
            txtCodice.Focusable = true;
        }
    }
}
