/*
 * Search window for employees that shares a UniemensVVM as its data context. Double-clicking a
 * result makes it the current correction employee and appends it to the current correction's
 * employee list, creating that list first when it is null. The exit button just closes the window.
 */
using System.Windows;
using System.Windows.Controls;
using Uniemens.VVModel;
using Uniemens.Model;
using Main;
using Controlli;


namespace Uniemens
{
    /// <summary>
    /// Interaction logic for WPFRicercaDipendente.xaml
    /// </summary>
    public partial class WPFRicercaDipendente : Window
    {
        private UniemensVVM model;

        public WPFRicercaDipendente(UniemensVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }

        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }

        private void lstRicerca_MouseDoubleClick(object sender, ElementoEventArgs e)
        {
            // Double clicks that carry no element are ignored.
            if (e.Elemento is null) return;
            model.DipendenteCorrezioniCorrente = e.Elemento as Uniemensdipendenti;
            if (model.UniemensCorrezioneCorrente.ListaUniemensDipendenti == null) model.UniemensCorrezioneCorrente.ListaUniemensDipendenti = new System.Collections.ObjectModel.ObservableCollection<Uniemensdipendenti>();
            // Nothing checks for duplicates, so each double click on the same employee adds it
            // again.
            model.UniemensCorrezioneCorrente.ListaUniemensDipendenti.Add(model.DipendenteCorrezioniCorrente);
        }
    }
}
