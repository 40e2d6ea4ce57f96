/*
 * A WPF dialog for editing the members of a booking, working on model.ComponenteCorrente and
 * model.ListaComponenti of a TableauRisorseVVM shared through DataContext. Double-clicking a
 * member in the list makes it current. The guest button adds a new member to the list. The person
 * is picked with a surname filter list or the search window. Confirming runs no checks and only
 * closes with DialogResult true; changes are already in the shared model through binding.
 */
using System;
using System.Linq;
using System.Windows;
using System.Windows.Input;
using System.Windows.Controls;
using TableauRisorse;
using Microsoft.Win32;
using System.IO;
using Libreria;
using LibreriaModelStampe.Model;

namespace TableauRisorse
{
    /// <summary>
    /// Logica di interazione per WPFTableauRisorseComponenti.xaml
    /// </summary>
    public partial class WPFTableauRisorseComponenti : Window
    {
        /// <summary>
        /// Shared with the caller; edits to ComponenteCorrente and ListaComponenti are visible to
        /// it after the dialog closes.
        /// </summary>
        private TableauRisorse.VVModel.TableauRisorseVVM model;

        public WPFTableauRisorseComponenti(TableauRisorse.VVModel.TableauRisorseVVM model)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;

            Title = Title + " " + model.ItemCorrente.CodicePDA;
        }

        /// <summary>
        /// Unlike the first constructor, leaves the window title unchanged.
        /// </summary>
        public WPFTableauRisorseComponenti(TableauRisorse.VVModel.TableauRisorseVVM model, Boolean swcheckin)
        {
            InitializeComponent();

            this.model = model;
            DataContext = model;
        }

        private void btnAnnulla_Click(object sender, RoutedEventArgs e)
        {
            DialogResult = false;
            Close();
        }

        private void btnOK_Click(object sender, RoutedEventArgs e)
        {
            Conferma();
        }

        private void Conferma()
        {
            // No validation here: the caller reads the model and decides what to save.
            DialogResult = true;
            Close();
        }

        private void btnAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            GestioneAnagrafica.WPFRicercaAnagrafica wc = new GestioneAnagrafica.WPFRicercaAnagrafica();
            GestioneAnagrafica.Model.Anagrafica c = wc.ShowDialog();

            if (c == null) return;
            // An Id of 0 from the search clears the member's person link.
            if (c.Id == 0) { model.ComponenteCorrente.IdAnagrafica = null; return; }

            GestioneAnagrafica.Model.Anagrafica an = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(c.Id);

            model.ComponenteCorrente.IdAnagrafica = an.Id;
        }

        private void Window_Loaded(object sender, RoutedEventArgs e)
        {
            bmpScanner.Source = Varie.CaricaImmagine("scanner.ico");
        }

        private void AcquisizioneDocumento(object sender, RoutedEventArgs e)
        {
            String percorso = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + InfoGlobali.DatabaseCorrente;

            String[] file = Varie.SceltaFile();

            // Only the first chosen file is stored; a null result leaves the member unchanged.
            if (file == null) return;

            model.ComponenteCorrente.ImmagineDocumento = file[0];
        }

        private void txtCognome_LostKeyboardFocus(object sender, KeyboardFocusChangedEventArgs e)
        {
            // The list stays visible after a choice here, since the double-click handler does not
            // collapse it.
            lvAnagrafica.Visibility = Visibility.Visible;

            model.ImpostaFiltroAnagraficaComponente();
        }

        private void lvAnagrafica_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            GestioneAnagrafica.Model.Anagrafica anagrafica = lvAnagrafica.SelectedItem as GestioneAnagrafica.Model.Anagrafica;

            if (anagrafica != null)
            {
                // Typed names are kept to refill them when the loaded record has them empty;
                // missing sex defaults to "M".
                String cognome = model.ComponenteCorrente.Anagrafica.Cognome;
                String nome = model.ComponenteCorrente.Anagrafica.Nome;

                model.ComponenteCorrente.Anagrafica = GestioneAnagrafica.DataAccess.GestioneAnagraficaProvider.GetAnagrafica(anagrafica.Id);
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Cognome)) model.ComponenteCorrente.Anagrafica.Cognome = cognome;
                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Nome)) model.ComponenteCorrente.Anagrafica.Nome = nome;

                if (string.IsNullOrEmpty(model.ComponenteCorrente.Anagrafica.Sesso)) model.ComponenteCorrente.Anagrafica.Sesso = "M";
            }
        }

        private void btnNuovaAnagrafica_Click(object sender, RoutedEventArgs e)
        {
            model.ComponenteCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            txtCognome.Focus();
        }

        private void btnImmagine_Click(object sender, RoutedEventArgs e)
        {
            Button btn = (Button)sender;
            if (btn.Tag == null) return;
            Int32 id = Convert.ToInt32(btn.Tag);

            String percorso = "\\\\" + InfoGlobali.NomeServer + "\\" + InfoGlobali.NomeCartellaCondivisa + "\\documenti\\" + InfoGlobali.DatabaseCorrente;

            DirectoryInfo dir = new DirectoryInfo(percorso);

            // Looks for "AO" plus the Tag id padded to ten digits; id 7 gives "AO0000000007*.*",
            // and only the first match opens.
            String ricerca = "AO" + id.ToString("0000000000") + "*.*";

            FileInfo[] files = dir.GetFiles(ricerca);

            if (files.Count() != 0) Varie.ProcessStart(files[0].FullName);
        }

        private void lvComponenti_MouseDoubleClick(object sender, MouseButtonEventArgs e)
        {
            TableauRisorse.Model.Prenotazionicomponenti componente = lvComponenti.SelectedItem as TableauRisorse.Model.Prenotazionicomponenti;

            // A double-click on empty space selects nothing and leaves the current member as it
            // was.
            if (componente == null) return;

            model.ComponenteCorrente = componente;
        }

        private void btnOspite_Click(object sender, RoutedEventArgs e)
        {
            // New members are marked as guest and present for the day.
            model.ComponenteCorrente = new TableauRisorse.Model.Prenotazionicomponenti();
            model.ComponenteCorrente.Anagrafica = new GestioneAnagrafica.Model.Anagrafica();
            model.ComponenteCorrente.swOspite = true; 
            model.ComponenteCorrente.swPresenzaGiorno = true;

            // Order follows the list length, so with three members the new one gets 4.
            model.ComponenteCorrente.Ordine = model.ListaComponenti.Count() + 1;

            // Requires at least one member already in the list, since the detail id is copied from
            // the first with First().
            model.ComponenteCorrente.IdPrenotazioniDettaglio = model.ListaComponenti.First().IdPrenotazioniDettaglio;

            // The new member is both current and in the list, so edits to the bound fields show in
            // the list too.
            model.ListaComponenti.Add(model.ComponenteCorrente);

            txtCognome.Focus();
        }

        private void btnCarta_Click(object sender, RoutedEventArgs e)
        {
            if (model.ComponenteCorrente == null) return;

            // A member whose Id is still 0 gets AggiornaComponenti before CartaComponente runs.
            if (model.ComponenteCorrente.Id == 0) model.AggiornaComponenti();

            model.CartaComponente();
        }
    }
}
