/*
 * Birthday view over the shared view model: the constructor prepares the level filter, and the
 * buttons run the birthday filter, print the result or close this secondary page through the
 * model.
 */
using AnagraficaOspiti.DataAccess;
using AnagraficaOspiti.Model;
using AnagraficaOspiti.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaOspitiVisualizzaAuguri.xaml
    /// </summary>
    public partial class UCAnagraficaOspitiVisualizzaAuguri : UserControl
    {
        AnagraficaOspitiVVM model = null;
        public UCAnagraficaOspitiVisualizzaAuguri()
        {
            InitializeComponent();
        }
        public UCAnagraficaOspitiVisualizzaAuguri(AnagraficaOspitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;

            // Same setup as the guest list: only levels with a non-empty code, all unselected, and
            // the model's previous filter list is replaced, so selections made in the other view
            // are cleared.
            model.ListaLivelliFiltro = new ObservableCollection<Tabelle>(model.ListaLivelli.Where(x => !string.IsNullOrEmpty(x.Codice)));

            foreach (Tabelle t in model.ListaLivelliFiltro) t.Selezionato = false;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtGiorno.Focus();
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.VisualizzaAuguriFiltro();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.EsciPageSecondaria();
        }

        private void Stampa_Click(object sender, RoutedEventArgs e)
        {
            model.StampaAuguri();
        }
    }
}
