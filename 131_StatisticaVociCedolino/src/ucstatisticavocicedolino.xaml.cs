/*
 * Code-behind for the list screen. Every UI event forwards straight to the shared view model,
 * which holds the data and does the work. The handlers use the model without checks, so this
 * control must be built through the constructor that receives it.
 */
using StatisticaVociCedolino.Model;
using StatisticaVociCedolino.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Controlli;

namespace StatisticaVociCedolino
{
    public partial class UCStatisticaVociCedolino : UserControl
    {
        StatisticaVociCedolinoVVM model = null;
        public UCStatisticaVociCedolino()
        {
            InitializeComponent();
        }

        public UCStatisticaVociCedolino(StatisticaVociCedolinoVVM model)
            : this()
        {
            this.model = model;
            // Setting DataContext lets the XAML bindings read the shared view model's properties.
            this.DataContext = model;            
        }

        private void StampaDiretta_Click(object sender, RoutedEventArgs e)
        {
            model.StampaDiretta();
        }

        private void Esci_Click(object sender, RoutedEventArgs e)
        {
            model.ChiudiPage();            
        }        

        private void cboTipoStampa_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
            // Changing the print type reloads the list through CaricaTabulati.
            model.CaricaTabulati();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A double-click on empty space leaves SelectedItem null, so nothing is opened.
            if (listView1.SelectedItem == null)
                return;

            // The as cast yields null for an item that isn't a Formule, and that null is passed
            // on.
            model.ModificaTabulato(listView1.SelectedItem as Formule);            
        }

        private void NuovoTabulato_Click(object sender, RoutedEventArgs e)
        {
            model.NuovoTabulato();
        }     
    }
}
