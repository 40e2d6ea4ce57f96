/*
 * List view of payroll advances. It uses a shared view model as its DataContext and hands each
 * button and double-click to it. New opens an empty advance, double-clicking a row opens that row
 * for editing, Visualizza reloads, and Stampa reloads and then prints the list.
 */
using AccontiCedolini.Model;
using AccontiCedolini.VVModel;
using Libreria;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;


namespace AccontiCedolini
{
    public partial class UCAccontiCedolini : UserControl
    {
        AccontiCedoliniVVM model=null;

        public UCAccontiCedolini(AccontiCedoliniVVM model)
        {
            this.InitializeComponent();
            this.model = model;
            this.DataContext = model;
            
        }
    
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("AccontiCedolini");
        }

         
        
        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.Aggiungi();
        }

      

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The selection is cast directly, so a double-click with no selected row passes null
            // to Modifica.
            model.Modifica((Acconticedolini)listView1.SelectedItem);
        }

        private void btnVisualizza_Click(object sender, RoutedEventArgs e)
        {
            model.CaricaAccontiCedolini();
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            // The view model's constructor leaves AziendaCorrente null when no company matches the
            // stored id, and then nothing is loaded.
            if (model.AziendaCorrente != null) model.CaricaAccontiCedolini();
            
            
        }

        private void btnStampa_Click(object sender, RoutedEventArgs e)
        {
            // The list is reloaded first, so the printout matches the current filters and not an
            // older list.
            model.CaricaAccontiCedolini();
            model.StampaElencoAcconti();
        }
    }

  
}
