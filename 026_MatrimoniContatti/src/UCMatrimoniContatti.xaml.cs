/*
 * Main contacts list control that binds to the shared view model, filters and prints contacts, and
 * opens either a contact or its linked event on double-click. It also keeps state checkboxes in
 * step with a select-all entry in two ways. The combo handler compares the Id 0 state of Stati
 * with the cached tuttieventi flag. The checkbox handlers copy a null-code entry's value over
 * StatiFiltro. The Id 0 state is looked up in the constructor, so Stati must already hold it when
 * the control is created.
 */
using GestioneAnagrafica.Model;
using Libreria;
using Libreria.GestioneTabelle;
using LibreriaHotel.VVModel;
using Main;
using MatrimoniContatti.Model;
using MatrimoniContatti.VVModel;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;

namespace MatrimoniContatti
{
    /// <summary>
    /// Interaction logic for UCMatrimoniContatti.xaml
    /// </summary>
    public partial class UCMatrimoniContatti : UserControl
    {
        private MatrimoniContattiVVM model = null;
        /// <summary>
        /// Cached Id 0 entry of Stati that acts as the select-all state for the combo handler.
        /// </summary>
        Tabelle statotutti;
        /// <summary>
        /// Select-all value last pushed to every state; it starts false.
        /// </summary>
        bool tuttieventi = false;
        public UCMatrimoniContatti(MatrimoniContattiVVM model)
        {
            InitializeComponent();
            this.model = model;
            this.DataContext = model;
            cmbStati.SelectionChanged += CmbStati_SelectionChanged;
            // First throws InvalidOperationException when no state has Id 0.
            statotutti = model.Stati.First(x => x.Id == 0);
        }

        /// <summary>
        /// Runs on every selection change, but propagates only when the select-all flag differs
        /// from bridator last seen value, so toggling single states leaves the others alone.
        /// </summary>
        private void CmbStati_SelectionChanged(object sender, SelectionChangedEventArgs e)
        {
             // Example: select-all goes from unchecked to checked while tuttieventi is false, so
             // every state, select-all included, becomes true and the flag becomes true. A later
             // change with select-all still true copies nothing.
             if (statotutti.Selezionato!= tuttieventi)
            {
                foreach (var item in model.Stati)
                {
                    item.Selezionato = statotutti.Selezionato;
                }
                tuttieventi = statotutti.Selezionato;
            }
        }

        /// <summary>
        /// Builds no XAML content and sets no model, so a working control needs the constructor
        /// that takes a view model.
        /// </summary>
        public UCMatrimoniContatti()
        {
        }

        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraContatti();
        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            InfoGlobali.ChiudiPagina("MatrimoniContatti");
        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            // The flag is raised before a new contact is created, and the editor's state-change
            // button returns early while it is true.
            model.swModificaStato = true;
            model.NuovoContatto();
        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var contatto = listView1.SelectedItem as Contatti;
            if (contatto != null)
            {
                // A contact linked to an event opens that event. Otherwise the contact opens for
                // editing with the flag cleared, which leaves state changes allowed.
                if (contatto.IdEvento != null)
                {
                    model.VaiAEvento(contatto.IdEvento);
                }
                else
                {
                    model.swModificaStato = false;
                    model.VaiAContatto(contatto);
                }
            }
        }

        private void Stampa(object sender, RoutedEventArgs e)
        {
            // The wait cursor stays while filtering and while the report dialog is open, and it
            // returns to the arrow after ShowDialog returns.
            Mouse.OverrideCursor = Cursors.Wait;
            // Filtering first makes the report use the current Contatti list.
            model.FiltraContatti();
            ElsatixRepo repo;
            // Dates use two-digit day and month with a four-digit year, and a missing date is sent
            // as an empty string.
            repo = new ElsatixRepo("MatrimoniContatti", model.Contatti, "StampaContatti.rdlc",
                new List<ParametriReport>
                {
                        new ParametriReport() { Nome ="DallaData", Valore = model.DallaData!=null?model.DallaData.Value.ToString("dd/MM/yyyy"):""},
                        new ParametriReport() { Nome ="AllaData", Valore = model.AllaData!=null?model.AllaData.Value.ToString("dd/MM/yyyy"):""}

            });
            repo.ShowDialog();
            Mouse.OverrideCursor = Cursors.Arrow;
        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // Checked and Unchecked share one check, so the select-all entry spreads both true and
            // false.
            verificatutt(sender);
        }

        private void verificatutt(object sender)
        {
            var chek = sender as CheckBox;
            var stato = ((FrameworkElement)chek).DataContext as Tabelle;
            // Rows whose DataContext is not a Tabelle change nothing.
            if (stato == null) return;
            // A state with a null code is the select-all entry; it copies bridator checked value to
            // every filter state except code "0".
            if (stato.Codice == null)
            {
                foreach(var item in model.StatiFiltro.Where(x=>x.Codice != "0"))
                    item.Selezionato = stato.Selezionato;
            }
        }

        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            verificatutt(sender);

        }

    }
}
