/*
 * Shows the module's first screen: a tree of groups filled by the shared VociAmmortamentoVVM, plus
 * buttons that hand control back to that view model. The constructor binds the control to the
 * model and registers itself as model.UCVA. On load the tree is filled only if the group list has
 * entries. Picking a node copies its Cespitigruppi tag into model.ItemCorrente and then calls
 * selezionatreeview, so that method always sees the newly chosen group.
 */
using LibreriaContabilita;
using System.Reflection.PortableExecutable;
using System.Runtime.CompilerServices;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Controls.Primitives;
using Controlli;
using VociAmmortamento.Model;
using VociAmmortamento.VVModel;
using Libreria;

namespace VociAmmortamento
{
    /// <summary>
    /// Interaction logic for UCVociAmmortamento.xaml
    /// </summary>
    /// 

    public partial class UCVociAmmortamento : UserControl
    {
        /// <summary>
        /// Shared view model, set once by the constructor; every handler below forwards to it.
        /// </summary>
        private VociAmmortamentoVVM model = null;

        public UCVociAmmortamento(VociAmmortamentoVVM model)
        {
            InitializeComponent();

            this.model = model;

            DataContext = model;
            // Registers this control with the view model as UCVA.
            model.UCVA = this;
        }


        #region ROUTED EVENT PAGINA

        // **************************************************** 
        // INIZIO LETTURA DATI
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: apertura pagina
        // **************************************************** 
        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // CaricaTreeView is skipped when ListaCespitiGruppi is null or has zero entries, which
            // leaves treeGruppi empty; Loaded can fire again each time the control re-enters the
            // visual tree, so this check and load may run more than once.
            if (model.ListaCespitiGruppi != null && model.ListaCespitiGruppi.Count != 0) model.CaricaTreeView(treeGruppi);
        }
        // **************************************************** 
        // FINE LETTURA DATI
        // **************************************************** 


        // **************************************************** 
        // INIZIO esci
        // **************************************************** 
        // TIPO: routed
        // DESCRIZIONE: click pulsante esci
        // **************************************************** 
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            // The page is closed by bridator name, so this string must match the name used when the
            // page was opened.
            InfoGlobali.ChiudiPagina("VociAmmortamento");
        }
        #endregion


        private void treeGruppi_SelectedItemChanged(object sender, RoutedPropertyChangedEventArgs<object> e)
        {
            if (treeGruppi.SelectedItem != null)
            {
                TreeViewItem item = treeGruppi.SelectedItem as TreeViewItem;
                // Nodes whose Tag is not a Cespitigruppi give null here and are ignored by the
                // check below.
                Cespitigruppi gruppo = item.Tag as Cespitigruppi;
                if (gruppo != null)
                {
                    // The result of gruppo.Clone() becomes the current item, and selezionatreeview
                    // runs only after ItemCorrente has been set.
                    this.model.ItemCorrente = gruppo.Clone() as Cespitigruppi;
                    model.selezionatreeview();
                }
            }
        }

        private void btnVoci_Click(object sender, RoutedEventArgs e)
        {
            // Each of these three buttons only delegates to one view-model method and changes no
            // state in this control.
            model.GestioneVoci();
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneStampa();
        }

        private void btnRaccordi_Click(object sender, RoutedEventArgs e)
        {
            model.GestioneRaccordi();
        }
    }
}
