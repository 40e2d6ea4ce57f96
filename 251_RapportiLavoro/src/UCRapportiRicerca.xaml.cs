/*
 * Search results panel: the constructor that takes a view model also makes it the DataContext for
 * the XAML bindings, and a double-click on the result list asks that view model to load a
 * relationship.
 */
using Controlli;
using RapportiLavoro.Model;
using RapportiLavoro.VVModel;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;

namespace RapportiLavoro
{
    /// <summary>
    /// Logica di interazione per UCRapportiRicerca.xaml
    /// </summary>
    public partial class UCRapportiRicerca : UserControl
    {
        public RapportiLavoroVVM model { get; set; }
        public UCRapportiRicerca()
        {
            InitializeComponent();
        }
        public UCRapportiRicerca(RapportiLavoroVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // No item is passed along, because CaricaRapportoRicercaRapporti takes no arguments.
            model.CaricaRapportoRicercaRapporti();
        }

       
    }
}
