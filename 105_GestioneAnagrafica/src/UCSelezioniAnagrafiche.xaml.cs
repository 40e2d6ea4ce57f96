/*
 * Lets the user move AnagraficaSelezione items between two list views through a
 * SelezioniAnagraficheVVM view model. The full constructor wires the view model to a
 * caller-supplied collection and a stack of user controls, then selects the first entry of
 * ListaSelezioniAnagrafiche. Double clicks and the button call AggiungiAnagrafica or
 * RimuoviAnagrafica.
 */
using Controlli;
using GestioneAnagrafica.DataAccess;
using GestioneAnagrafica.Model;
using GestioneAnagrafica.VVModel;
using Libreria;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Data;
using System.Windows.Input;
using System.Collections.ObjectModel;

namespace GestioneAnagrafica
{
    /// <summary>
    /// Logica di interazione per UCSelezioniAnagrafiche.xaml
    /// </summary>
    public partial class UCSelezioniAnagrafiche : UserControl
    {

        SelezioniAnagraficheVVM model = null;
        SelezioniAnagraficheProvider provider = null;

        /// <summary>
        /// Leaves model null, so the event handlers below need an instance built with the other
        /// constructor.
        /// </summary>
        public UCSelezioniAnagrafiche()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Each instance builds bridator own provider and view model. The passed list is what bridator
        /// default collection view wraps.
        /// </summary>
        public UCSelezioniAnagrafiche(ObservableCollection<AnagraficaSelezione> lista, Stack<UserControl> listauc)
        {
            InitializeComponent();
            if (provider == null)
                provider = new SelezioniAnagraficheProvider();
            if (model == null)
                model = new SelezioniAnagraficheVVM(provider);

            model.ListaAnagrafiche = lista;
            model.ListaUC = listauc;
            // WPF returns the same default view for the same collection, so sorting or filtering
            // it affects every binding to that list.
            model.ListaAnagraficheView = CollectionViewSource.GetDefaultView(model.ListaAnagrafiche);
            base.DataContext = model;
            // FirstOrDefault gives null when ListaSelezioniAnagrafiche is empty.
            model.SelezionaAnagraficaCorrente = model.ListaSelezioniAnagrafiche.FirstOrDefault();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            // The as cast yields null when nothing is selected, and that null is passed to the
            // view model.
            model.AggiungiAnagrafica(listView1.SelectedItem as AnagraficaSelezione);
        }

        private void listView2_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            model.RimuoviAnagrafica(listView2.SelectedItem as AnagraficaSelezione);

        }

        private void Selezionate_Click(object sender, RoutedEventArgs e)
        {
            // Adds each selected item in turn, so a multi-selection becomes several
            // AggiungiAnagrafica calls.
            if (listView1.SelectedItems != null)
            {
                foreach (var item in listView1.SelectedItems)
                {
                    model.AggiungiAnagrafica(item as AnagraficaSelezione);

                }
            }

        }
    }
}
