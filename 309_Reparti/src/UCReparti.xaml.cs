using Controlli;
using Controlli.Command;
using LibreriaContabilita.PianoConti;
using Reparti.DataAccess;
using Reparti.Model;
using Reparti.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace Reparti
{
    /// <summary>
    /// Logica di interazione per UCReparti.xaml
    /// </summary>
    public partial class UCReparti : System.Windows.Controls.UserControl
    {
        private RepartiVVM model = null;

        public UCReparti(RepartiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;

        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("Reparti");
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The report list is built from the tree as it is shown, so bridator order and indentation
            // follow the expanded tree.
            model.GetElenco(treeView1);
            Main.ElsatixRepo x = new(model.ElencoReparti, "Reparti.rdlc");
            x.ShowDialog();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            if (treeView1.SelectedItem != null)
            {
                var tmi = (TreeViewItem)treeView1.SelectedItem;
                // Tree item names are "Tree" plus the department id (set in CaricaTreeView), so
                // skipping four characters leaves the id. With a selected item, the new department
                // gets that item as bridator parent.
                int id = int.Parse(tmi.Name.Substring(4));
                model.Aggiungi(id);
            }
            else
                model.Aggiungi();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.CaricaTreeView(treeView1);
        }

        private void btnModifica_Click(object sender, RoutedEventArgs e)
        {
            // The edit is done on the record read again by id, not on the tree item, which holds
            // only the name and description.
            var tmi = (TreeViewItem)treeView1.SelectedItem;
            if (tmi == null) return;
            int id = int.Parse(tmi.Name.Substring(4));
            var x = model.GetGruppo(id);
            model.Modifica(x);
        }

        /// <summary>
        /// Double-clicking does the same as the Modifica button.
        /// </summary>
        private void treeView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var tmi = (TreeViewItem)treeView1.SelectedItem;
            if (tmi == null) return;
            int id = int.Parse(tmi.Name.Substring(4));
            var x = model.GetGruppo(id);
            model.Modifica(x);
        }
    }
}
