/*
 * Modal picker for the activities of one company. The company code is given to the constructor and
 * used to load the list into a GestioneAnagraficaVVM at once. Jump-to, filter and selection follow
 * the same flow as the other search windows: a chosen row is stored, the window closes, and
 * ShowDialog returns it, or null if the window was closed otherwise.
 */
using System;
using System.Windows.Controls;
using System.Windows.Input;
using Libreria;
using GestioneAnagrafica.VVModel;
using System.Windows;
using GestioneAnagrafica.Model;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per WPFRicercaAttivita.xaml
    /// </summary>
    public partial class WPFRicercaAttivita : Window
    {
        GestioneAnagraficaVVM model;
        Model.Attivita? attivitaselezionata = null;
        /// <summary>
        /// Company code the list was loaded for, kept exactly as passed to the constructor.
        /// </summary>
        public short codiceazienda;

        public WPFRicercaAttivita()
        {

        }
        /// <summary>
        /// Loads data in the constructor rather than on Loaded, so the list is already filled
        /// before ShowDialog is called.
        /// </summary>
        public WPFRicercaAttivita(short codiceazienda)
        {
            InitializeComponent();
            model = new GestioneAnagraficaVVM();
            DataContext = model;
            this.codiceazienda = codiceazienda;
            model.GetAttivita(codiceazienda);
        }
        public Model.Attivita? ShowDialog()
        {
            base.ShowDialog();
            return attivitaselezionata;
        }
        private void btnEsci_Click(object sender, RoutedEventArgs e)
        {
            Close();
        }
        /// <summary>
        /// GetAttivita without arguments locates the entry matching StringaVaiA, and the match's
        /// index in the bound collection drives scrolling before it is selected. Empty search text
        /// or no match leaves the view untouched.
        /// </summary>
        private void btnVaiA_Click(object sender, RoutedEventArgs e)
        {
            if (String.IsNullOrEmpty(model.StringaVaiA))
                return;
            var attivita = (this.listView1.ItemsSource as System.Collections.ObjectModel.ObservableCollection<Model.Attivita>);

            Model.Attivita? nuovaattivita = model.GetAttivita();
            if (nuovaattivita == null)
                return;
            int NuovoIndice = attivita.IndexOf(nuovaattivita);
            listView1.ScrollIntoView(listView1.Items[NuovoIndice]);
            this.listView1.SelectedItem = nuovaattivita;
        }
        /// <summary>
        /// Scrolls to the top only when the filtered list is not empty.
        /// </summary>
        private void btnFiltra_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraAttivita();
            if (listView1.Items.Count != 0)
                listView1.ScrollIntoView(listView1.Items[0]);
        }
        private void btnSeleziona_Click(object sender, RoutedEventArgs e)
        {
            SelezionaAttivita();
        }
        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            SelezionaAttivita();
        }
        /// <summary>
        /// No selected row means no result, and the window stays open.
        /// </summary>
        private void SelezionaAttivita()
        {
            if (listView1.SelectedItem == null)
                return;
            attivitaselezionata = listView1.SelectedItem as Model.Attivita;
            Close();
        }
    }
}
