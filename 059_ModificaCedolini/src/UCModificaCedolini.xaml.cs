/*
 * Lists the current company's payslips, bound to the shared view model, and lets the user open one
 * for editing or start a single-employee search. A double-click stores a clone of the selected
 * payslip as the model's current one and asks the model to open it, so edits never touch the
 * listed object directly. PosizionaCedolino later reselects the matching row in the list.
 */
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using System.Windows.Media.Animation;
using ModificaCedolini.VVModel;
using ModificaCedolini.Model;

namespace ModificaCedolini
{
    /// <summary>
    /// Interaction logic for UCModificaCedolini.xaml
    /// </summary>
    public partial class UCModificaCedolini : UserControl
    {
       
        
        private ModificaCedoliniVVM model = null;
        public UCModificaCedolini(ModificaCedoliniVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

        }
        private void btnEsci_Click(object sender,RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("ModificaCedolini");
           
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            model.CedolinoCorrente = (listView1.SelectedItem as Cedolini).Clone() as Cedolini;
            model.ModificaCedolino();
        }

        private void btnDipendente_Click(object sender, RoutedEventArgs e)
        {
            model.SingoloDipendente();

        }
        public void PosizionaCedolino()
        {
            // The match is by Id because the current payslip is a clone, not the listed object
            // itself.
            Cedolini item = model.ListaCedolini.FirstOrDefault(x => x.Id == model.CedolinoCorrente.Id);
            if (item != null)
            {
                listView1.SelectItem(item);
            }
           
        }

       
    }
}
