/*
 * Shows the group tree and sends its buttons to the shared GruppiMerceologiciVVM: on load the
 * model fills treeView1, and the new, edit, double-click, search and print actions read the
 * current tree or combo selection and pass it to the model. The selected node's id is parsed from
 * its Name, so these handlers rely on each node being named with a four-character prefix followed
 * by the numeric id.
 */
using System.Windows;
using System.Windows.Controls;
using Controlli;
using Microsoft.Data.SqlClient;
using Libreria;
using GruppiMerceologici.VVModel;
using Model = GruppiMerceologici.Model;
using Main;

namespace GruppiMerceologici
{
    /// <summary>
    /// Interaction logic for UCGruppiMerceologici.xaml
    /// </summary>
    public partial class UCGruppiMerceologici : UserControl
    {
        /// <summary>
        /// The same instance is the DataContext, so XAML bindings and these handlers work on one
        /// shared state.
        /// </summary>
        GruppiMerceologiciVVM model = null;

        public UCGruppiMerceologici(VVModel.GruppiMerceologiciVVM model)
        {
            InitializeComponent();

            this.model = model;
            this.DataContext = model;
            
        }

        #region Gestione Principale
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("GruppiMerceologici");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
		{    
            // GetElenco is given the tree first, and ElencoGruppiMerceologici is read only
            // afterwards, so the report gets the list as it stands after that call.
            model.GetElenco(treeView1);
		    ElsatixRepo ElsatixRepo = new ElsatixRepo(model.ElencoGruppiMerceologici, "GruppiMerceologici.rdlc");
            ElsatixRepo.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            if(treeView1.SelectedItem != null)
            {
                TreeViewItem TreeViewItem = (TreeViewItem)treeView1.SelectedItem;
                // The selected node becomes the parent of the new group: for a Name made of a
                // four-character prefix then 12, Substring(4) leaves "12" and IdPadre is 12. With
                // nothing selected, Aggiungi is called without a parent.
                int IdPadre = int.Parse(TreeViewItem.Name.Substring(4));
                model.Aggiungi(IdPadre);
            }
            else model.Aggiungi();   
        }

        #endregion Gestione Principale

        #region Gestione Albero

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {    
            model.CaricaTreeView(treeView1);
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
		{    
            TreeViewItem TreeViewItem = (TreeViewItem)treeView1.SelectedItem;
            if(TreeViewItem == null)return;
            int Id = int.Parse(TreeViewItem.Name.Substring(4));
            Model.GruppiMerceologici i = model.GetGruppo(Id);
            model.Modifica(i);
        }
        private void treeView1_MouseDoubleClick(object sender, System.Windows.Input.MouseButtonEventArgs e)
        {    
            TreeViewItem TreeViewItem = (TreeViewItem)treeView1.SelectedItem;
            if(TreeViewItem == null)return;
            
            int Id = int.Parse(TreeViewItem.Name.Substring(4));
           
            Model.GruppiMerceologici i = model.GetGruppo(Id);
            model.Modifica(i);            
        }
        #endregion Gestione Albero

        #region Combo ricerca

		/// <summary>
		/// When focus leaves the search combo with a group chosen, that group opens for editing;
		/// the as cast yields null if the item is not a GruppiMerceologici.
		/// </summary>
		private void ComboRicerca_PreviewLostKeyboardFocus(object sender, System.Windows.Input.KeyboardFocusChangedEventArgs e)
		{    
            if(cmbGruppo.SelectedItem != null)
            {
                Model.GruppiMerceologici i = cmbGruppo.SelectedItem as Model.GruppiMerceologici;
                model.Modifica(i);
            }
		}
        #endregion Combo ricerca
    }
}
