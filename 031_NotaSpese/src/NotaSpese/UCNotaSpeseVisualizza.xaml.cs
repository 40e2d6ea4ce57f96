/*
 * Main expense-note screen. A month combo and the bound filters in NotaSpeseVVM select
 * appointments. Double-clicking one opens a modal UCNotaSpese editor, which is pre-filled from the
 * appointment when no note exists yet, and the list is refiltered afterwards. Printing loads the
 * filtered notes, sums their costs into SpeseTotali and passes notes plus header parameters to an
 * ElsatixRepo report window. Shift and holiday management are delegated to the view-model.
 */
using Controlli;
using System;
using System.Collections.Generic;
using System.Windows;
using System.Windows.Controls;
using System.Windows.Input;
using Main;
using NotaSpese.VVModel;

namespace NotaSpese
{
    /// <summary>
    /// Logica di interazione per UCNotaSpeseVisualizza.xaml
    /// </summary>
    public partial class UCNotaSpeseVisualizza : UserControl
    {
        #region Enumeratori
        /// <summary>
        /// Values 1–12 equal calendar month numbers, so MeseFiltro converts both ways by casting,
        /// e.g. 3 ↔ Marzo.
        /// </summary>
        public enum Mesi
        {
            Gennaio = 1,
            Febbraio = 2,
            Marzo = 3,
            Aprile = 4,
            Maggio = 5,
            Giugno = 6,
            Luglio = 7,
            Agosto = 8,
            Settembre = 9,
            Ottobre = 10,
            Novembre = 11,
            Dicembre = 12

        }
        #endregion

        #region Variabiili Privatye

        private NotaSpeseVVM model;

        #endregion

        #region Metodi

        public UCNotaSpeseVisualizza(NotaSpeseVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

            // Setting SelectedItem after ItemsSource raises SelectionChanged, which writes the
            // same month back to MeseFiltro.
            cmbMesi.ItemsSource = Enum.GetValues(typeof(Mesi));

            cmbMesi.SelectedItem = (Mesi)model.MeseFiltro;
        }

        private void cmbMesi_SelectionChanged(object sender, System.Windows.Controls.SelectionChangedEventArgs e)
        {
            Mesi m = (Mesi)cmbMesi.SelectedItem;

            model.MeseFiltro = (int)m;
        }

        private void FiltraAppuntamenti(object sender, RoutedEventArgs e)
        {
            model.FiltraAppunamenti();
        }

        private void SelezionaNotaSpese(object sender, MouseButtonEventArgs e)
        {
            UCNotaSpese ucNotaSpese = new UCNotaSpese(model);

            // The model must hold NotaSpeseCorrente and AppuntamentoCorrente after this call,
            // because the next lines read both.
            model.SelezionNotaSpese();

            model.NotaSpeseCorrente.Appuntamento = model.AppuntamentoCorrente;

            model.NuovoElemento = true;

            // An Id of 0 means the note is not stored yet. It is then pre-filled from the
            // appointment and the filtered technician, and NuovoElemento ends as false. Stored
            // notes keep NuovoElemento true.
            if (model.NotaSpeseCorrente.Id == 0)
            {
                model.NotaSpeseCorrente.IdMemorandum = model.AppuntamentoCorrente.Id;

                model.NotaSpeseCorrente.IdTecnico = model.TecnicoFiltro.Id;

                model.NotaSpeseCorrente.Data = model.AppuntamentoCorrente.Data.Value;
                model.NotaSpeseCorrente.Descrizione = model.AppuntamentoCorrente.Oggetto;

                model.NotaSpeseCorrente.Tratta = model.AppuntamentoCorrente.Luogo;

                if (model.AppuntamentoCorrente.Cliente != null)
                {

                    model.NotaSpeseCorrente.KmMezzoProprio = model.AppuntamentoCorrente.Cliente.DistanzaKm;
                    // Tratta joins the appointment place and the customer's town with a space,
                    // e.g. "Sede" and "Roma" give "Sede Roma". Without a customer, Tratta stays
                    // the place alone.
                    model.NotaSpeseCorrente.Tratta += " " + model.AppuntamentoCorrente.Cliente.Localita;

                }
                model.NuovoElemento = false;
            }
            

            Window w = new Window();

            w.Content = ucNotaSpese;

            // The window is sized a little larger than the control's declared Width and Height.
            w.Width = ucNotaSpese.Width + 12;
            w.Height = ucNotaSpese.Height + 40;

            w.Title = "Gestione Nota Spese";

            w.WindowStartupLocation = WindowStartupLocation.CenterOwner;
           
            w.ShowDialog();


            // Runs only after the modal window closes, so the list shows what the editor saved or
            // deleted.
            model.FiltraAppunamenti();
        }

        private void StampaNotaSpese(object sender, RoutedEventArgs e)
        {
            String automezzo=String.Empty;

            // Tecnico Ids 1 and 2 each get a fixed vehicle description. Any other Id leaves it
            // empty.
            if (model.TecnicoFiltro.Id == 1)
                automezzo = "HYNDAI KONA HYBRID 1600";

            if (model.TecnicoFiltro.Id == 2)
                automezzo = "FIAT PANDA 1200";


            ParametriReport p = new ParametriReport();

            p.Nome = "Intestazione";

            // The header takes the form "Mese di Marzo 2024 Tecnico … Costo Km … (Auto :…)", using
            // the combo's month name.
            p.Valore = "Mese di " + Enum.GetName(typeof(Mesi), cmbMesi.SelectedItem) + " " + model.AnnoFiltro.ToString()  + " Tecnico " + model.TecnicoFiltro.Descrizione +
                " Costo Km " + model.CostoKm.ToString() + " (Auto :" + automezzo + ")";

            List<ParametriReport> ListaParametri = new List<ParametriReport>();
            ListaParametri.Add(p);


            var note = model.CaricaNotaSpese();

            // With no notes the user is told and no report is opened, and SpeseTotali keeps its
            // previous value.
            if(note.Count == 0)
            {
                MessageBox.Show("Nessun dato disponibile per i filtri indicati");
                return;
            }

            // SpeseTotali is reset so repeated prints don't accumulate. Each null part adds
            // nothing. For example, CostoKm 0.3 with 100 km plus Vitto 15 gives 30 + 15 = 45.
            model.SpeseTotali = 0;
            foreach (var nota in note)
            {
                if(nota.KmMezzoProprio != null)
                    model.SpeseTotali += (decimal)(model.CostoKm * nota.KmMezzoProprio.Value);

                if (nota.Varie != null)
                    model.SpeseTotali += nota.Varie.Value;

                if (nota.Vitto != null)
                    model.SpeseTotali += nota.Vitto.Value;

                if (nota.Pedaggi != null)
                    model.SpeseTotali += nota.Pedaggi.Value;

            }

            p = new ParametriReport {Nome="SpeseTotali", Valore= model.SpeseTotali.ToString() };
            ListaParametri.Add(p);

            // The same note list that was summed is the report's data source, so the printed total
            // matches its rows.
            ElsatixRepo w = new ElsatixRepo("NotaSpese", note, "NotaSpese.rdlc", ListaParametri);

            w.ShowDialog();
        }

        private void EsciNotaSpese(object sender, RoutedEventArgs e)
        {
            Libreria.InfoGlobali.ChiudiPagina("NotaSpese");
        }

        private void Turni(object sender, RoutedEventArgs e)
        {
            model.GestioneTurni();
        }

        private void Festivita(object sender, RoutedEventArgs e)
        {
            model.GestioneFestivita();
        }

        #endregion
    }
}
