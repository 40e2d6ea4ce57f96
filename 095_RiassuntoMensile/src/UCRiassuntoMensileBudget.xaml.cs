/*
 * Forwards the budget view's user actions to the shared RiassuntoMensileVVM, which is stored and
 * set as DataContext by the constructor that takes it. The exit and import buttons call the view
 * model directly. A double-click on a list row passes that row's department id to ModificaBudget.
 */
using System.Windows;
using System.Windows.Controls;
using RiassuntoMensile.VVModel;
using RiassuntoMensile.Model;
using System.Windows.Input;
using Libreria;

namespace RiassuntoMensile
{
    public partial class UCRiassuntoMensileBudget : System.Windows.Controls.UserControl
    {
        //Passa info al ViewModel 
        RiassuntoMensileVVM model = null;

        public UCRiassuntoMensileBudget()
        {
            InitializeComponent();
        }

        // costruttore necessario al datacontext.
        public UCRiassuntoMensileBudget(RiassuntoMensileVVM model)
        {
            InitializeComponent();

            this.model = model;

            // per evitare il problema del datacontext settao a null ho settato il datacontext delle usercontrol nel costruttore
            this.DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageBudget();
        }

        private void btnImporta_Click(object sender, RoutedEventArgs e)
        {
            model.ImportaBudget();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            if (listView1.SelectedItem == null) return;
            var stampaRep = listView1.SelectedItem as StampaReparti;
            // IdReparto is nullable, so rows without a department id are ignored, just like a
            // double-click with no row selected; otherwise its value is passed on.
            if (stampaRep.IdReparto == null) return;
            model.ModificaBudget(stampaRep.IdReparto.Value);
        }
    }
}
