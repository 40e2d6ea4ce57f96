/*
 * Code-behind for the event list, bound to the shared view model. Its buttons filter the events,
 * create one, close the page or print, and a double click opens the chosen event. The state
 * checkboxes drive a select-all row.
 */
using Controlli;
using Libreria;
using Libreria.GestioneTabelle;
using Main;
using MatrimoniEventi.VVModel;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Documents;
using System.Windows.Input;

namespace MatrimoniEventi
{
    /// <summary>
    /// Interaction logic for UCMatrimoniEventi.xaml
    /// </summary>
    public partial class UCMatrimoniEventi : UserControl
    {

        MatrimoniEventiVVM model = null;
        public UCMatrimoniEventi(MatrimoniEventiVVM model)
        {
            InitializeComponent();
            this.model = model;
            DataContext = model;
        }
        public UCMatrimoniEventi()
        {
        }
 
        private void Button_Click(object sender, RoutedEventArgs e)
        {
            model.FiltraEventi();

        }

        private void Button_Click_1(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("MatrimoniEventi");

        }

        private void Button_Click_2(object sender, RoutedEventArgs e)
        {
            model.NuovoEvento();

        }

        private void listView1_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            var riga = listView1.SelectedItem as MatrimoniEventi.Model.MatrimoniEventi;
            if (riga != null)
                model.VaiAEvento(riga);
        }

        private  void Stampa(object sender, RoutedEventArgs e)
        {
            Mouse.OverrideCursor = Cursors.Wait;
            // Refiltering first makes model.Eventi match the current filter before it is handed to
            // the report.
            model.FiltraEventi();

            // DallaData and AllaData are passed as text with two-digit day and month and a
            // four-digit year, for example 05/03/yyyy. A null date becomes an empty string.
            ElsatixRepo winsta = new ElsatixRepo("MatrimoniEventi", model.Eventi, "StampaEventi.rdlc",
                                               new List<ParametriReport>(){new ParametriReport(){Nome="DallaData",
                                                                                                 Valore=model.DallaData==null?string.Empty:model.DallaData.Value.ToString("dd/MM/yyyy") },
                                                                           new ParametriReport(){Nome="AllaData",
                                                                                                 Valore=model.AllaData==null?string.Empty:model.AllaData.Value.ToString("dd/MM/yyyy") }});

            winsta.ShowDialog();
            // ShowDialog blocks, so the cursor returns to the arrow only after the report window
            // is closed.
            Mouse.OverrideCursor = Cursors.Arrow;

        }

        private void CheckBox_Checked(object sender, RoutedEventArgs e)
        {
            // Checked and unchecked both route here, so the select-all follows the box in either
            // direction.
            verificatutt(sender);
        }
        private void CheckBox_Unchecked(object sender, RoutedEventArgs e)
        {
            verificatutt(sender);

        }

        /// <summary>
        /// Ticking or unticking the state with Id 0 copies bridator value to every state whose code is
        /// not "0"; other states change only themselves.
        /// </summary>
        private void verificatutt(object sender)

        {
            System.Windows.Controls.CheckBox chk = sender as System.Windows.Controls.CheckBox;
            // Boxes whose data context is not a Tabelle are ignored.
            Tabelle tab = chk.DataContext as Tabelle;
            if (tab == null)
                return;

            if (tab.Id == 0)
            {
                // Rows are matched by Codice rather than Id, so any state coded "0" keeps its own
                // value.
                foreach (var dasi in model.Stati.Where(x => x.Codice != "0"))
                    dasi.Selezionato = tab.Selezionato;

            }

        }
    }
 
}
