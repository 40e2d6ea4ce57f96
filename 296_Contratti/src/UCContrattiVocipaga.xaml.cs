/*
 * Code-behind for a WPF control that lists pay items and sends every user action to the shared
 * ContrattiVVM, which is also its DataContext. On load it gives the model its own height and asks
 * it to load the items. Its buttons and a double-click on the list then call model methods to add,
 * edit, search by code or leave the page.
 */
using LibreriaWS.WSGruppi;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Contratti.VVModel;
using Libreria;

namespace Contratti
{
    /// <summary>
    /// Logica di interazione per UCContrattiVocipaga.xaml
    /// </summary>
    public partial class UCContrattiVocipaga : UserControl
    {
        private ContrattiVVM model = null;
        /// <summary>
        /// Neither InitializeComponent nor the model is set up here, so every handler below relies
        /// on the constructor that takes a model.
        /// </summary>
        public UCContrattiVocipaga()
        {
        }

        public UCContrattiVocipaga(ContrattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = this.model;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            model.AltezzaPannello = this.Height;
            model.CaricaVocipaga();
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            model.EsciPageGestione();
        }

        private void btnNuovo_Click(object sender, RoutedEventArgs e)
        {
            model.AggiungiVocipaga();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // A null selection is passed on as null, while a selected item of another type makes
            // the cast throw InvalidCastException.
            model.ModificaVocipaga((Contratti.Model.Vocipaga)listView1.SelectedItem);
        }

        private void button1_Click(object sender, RoutedEventArgs e)
        {
            model.RicercaVocePerCodice();
        }

    }
}
