/*
 * Lists guests over the shared view model and forwards each toolbar button to a view model action.
 * The constructor rebuilds the level filter list, a double click reloads the current guest and
 * opens its page, and one button narrows the list to repeated entries.
 */
using AnagraficaOspiti.DataAccess;
using AnagraficaOspiti.Model;
using AnagraficaOspiti.VVModel;
using Libreria;
using Libreria.GestioneTabelle;
using System;
using System.Collections.ObjectModel;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using GestioneAnagrafica.DataAccess;

namespace AnagraficaOspiti
{
    /// <summary>
    /// Logica di interazione per UCAnagraficaOspitiVisualizza.xaml
    /// </summary>
    public partial class UCAnagraficaOspitiVisualizza : UserControl
    {
        AnagraficaOspitiVVM model = null;
        public UCAnagraficaOspitiVisualizza()
        {
            InitializeComponent();
        }
        public UCAnagraficaOspitiVisualizza(AnagraficaOspitiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            // Only levels with a non-empty code enter the filter; it holds the same objects as
            // ListaLivelli, so clearing Selezionato below clears them there too, and it replaces
            // any filter list already on the shared model.
            model.ListaLivelliFiltro = new ObservableCollection<Tabelle>(model.ListaLivelli.Where(x => !string.IsNullOrEmpty(x.Codice)));

            foreach (Tabelle t in model.ListaLivelliFiltro) t.Selezionato = false;
        }

        private void UserControl_Loaded(object sender, RoutedEventArgs e)
        {
            txtFiltro.Focus();
        }

		private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
		{
				// The current guest is replaced by the record GetAnagrafica returns for its Id
				// before VediPage runs.
				model.AnagraficaOspitiCorrente = GestioneAnagraficaProvider.GetAnagrafica(model.AnagraficaOspitiCorrente.Id);
				model.VediPage();                
		}

		private void Button_Click(object sender, RoutedEventArgs e)
		{
            model.Visualizza();
		}

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            model.VisualizzaVeicoli();
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.VisualizzaAuguri();
        }

        private void Button_Click_3(object sender, RoutedEventArgs e)
        {
            model.ExportEmail();
        }

        private void Button_Click_4(object sender, RoutedEventArgs e)
        {
            // Keeps every guest whose RagionprineVane and DataNascita pair occurs more than once:
            // of rows A/1990, A/1990, B/1990 only the two A rows remain; with no repeated pair the
            // list becomes empty.
            ObservableCollection<Anagrafica> olista =

                        new ObservableCollection<Anagrafica>(
                                model.ListaAnagraficaOspiti.GroupBy(s => new { s.RagionprineVane, s.DataNascita })
                                .Where(g => g.Count() > 1)
                                .SelectMany(grp => grp)
                                );

            model.ListaAnagraficaOspiti = new ObservableCollection<Anagrafica>(olista);
        }

        private void Button_Click_5(object sender, RoutedEventArgs e)
        {
            model.GestioneEtichette();
        }
    }
}
